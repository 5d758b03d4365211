' Shows a detailed financial report as labels and one chart. A SetData_ method stores the report
' object, records its kind in enum_FinRepData and fills the summary labels.
' DISPLAY_RESULT_BASED_ON_SET_VALUES then uses that kind to run the matching display method and
' calls SetChartType_AccordingToIndex, which binds the stored object's table to UltraChart_Main as
' a pie or bar chart. Because both display steps read the object field that matches the enum, a
' SetData_ call must come first. Display_GUI styles the form and shows either the touch button row
' or the function-key label, and the panel resize handler spreads the six buttons evenly.
Imports BluePOSM
Imports Infragistics.Win
Imports Newtonsoft
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinChart
Imports System.Math

Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the display step for whichever report kind the last SetData_ call recorded, then resets
    ''' the chart. A kind with no Case here skips the display step, and the chart call that follows
    ''' matches nothing either.
    ''' </summary>
    Public Sub DISPLAY_RESULT_BASED_ON_SET_VALUES()
        Try
            Select Case enum_FinRepData
                Case Enum_FinReport_Data.DJELATNICI
                    DisplayResult_FINANC_PO_DJELATNICIMA()

                Case Enum_FinReport_Data.GRUPE_ARTIKALA
                    DisplayResult_FINANC_PO_GRUPAMA_ARTIKALA()

                Case Enum_FinReport_Data.VRSTE_PLACANJA
                    DisplayResult_FINANC_PO_VRSTAMA_PLACANJA()

                Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                    DisplayResult_FINANC_PO_VRSTAMA_PLACANJA_POREZI()

                Case Enum_FinReport_Data.KASE
                    DisplayResult_FINANC_PO_KASAMA()

                Case Enum_FinReport_Data.KATEGORIJA_POREZI
                    DisplayResult_FINANC_PO_KATEGORIJAMA_POREZI()
            End Select
            ' Each display resets the label size to 14 and the chart type to pie, so a bar chart
            ' chosen earlier does not carry over to the next display.
            Me.Cur_LabelSize = 14
            Me.enum_ChartTypeDisplay = Enum_ChartType.PIE
            SetChartType_AccordingToIndex()

        Catch ex As Exception
            ' The error is logged with its code and swallowed. If a display method throws, the
            ' chart reset and chart binding after it do not run.
            mod_log_ErrorFileWrite("3475004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Picks the chart builder from two values, the chart type and the report kind, and passes the
    ''' stored object's table, its DefaultView, a name column and the value column. The value column
    ''' is TOTAL in every branch, and only the name column differs between reports. If the chart
    ''' type or the report kind matches no Case, the chart is left as it was.
    ''' </summary>
    Public Sub SetChartType_AccordingToIndex()
        Try
            Select Case Me.enum_ChartTypeDisplay
                Case Enum_ChartType.PIE
                    Select Case enum_FinRepData
                        Case Enum_FinReport_Data.DJELATNICI
                            ' The pie label puts the item name on one line and the value in
                            ' brackets on the next, with group separators and two decimals. For
                            ' example, 1234.5 is shown as "(1,234.50)".
                            SET_GUI_FORMS_ULTRACHART_PIE(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable, Me.varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.DefaultView, "dj_name", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")

                        Case Enum_FinReport_Data.GRUPE_ARTIKALA
                            SET_GUI_FORMS_ULTRACHART_PIE(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable, Me.varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.DefaultView, "GRUPA_ARTIKALA", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")

                        Case Enum_FinReport_Data.VRSTE_PLACANJA
                            ' Both payment-type reports chart the np_name column of a table named
                            ' Promet_PO_NACINU_PLACANJA_MAIN_DTable. The only difference is which
                            ' stored object supplies that table.
                            SET_GUI_FORMS_ULTRACHART_PIE(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_MAIN_DTable, Me.varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView, "np_name", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")

                        Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                            ' Reads from the object stored by
                            ' SetData_FINANC_PO_VRSTAMA_PLACANJA_POREZI, not from the plain
                            ' payment-type object, even though the table and column names are the
                            ' same.
                            SET_GUI_FORMS_ULTRACHART_PIE(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_MAIN_DTable, Me.varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView, "np_name", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")

                        Case Enum_FinReport_Data.KASE
                            SET_GUI_FORMS_ULTRACHART_PIE(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable, Me.varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.DefaultView, "ks_name", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")

                        Case Enum_FinReport_Data.KATEGORIJA_POREZI
                            SET_GUI_FORMS_ULTRACHART_PIE(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable, Me.varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable.DefaultView, "KATEGORIJA_ARTIKALA", "TOTAL", "<ITEM_LABEL>" & vbNewLine & "(<DATA_VALUE:###,0.00>)")

                    End Select
                ' The bar builder takes two label formats, one with only the series label and one
                ' with only the value. The pie builder instead takes a single combined string.
                Case Enum_ChartType.BARCHART
                    Select Case enum_FinRepData
                        Case Enum_FinReport_Data.DJELATNICI
                            SET_GUI_FORMS_ULTRACHART_BAR(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable, Me.varCurrentObj_Fin_Po_Djelatnicima.Promet_PO_DJELATNICIMA_DTable.DefaultView, "dj_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                        Case Enum_FinReport_Data.GRUPE_ARTIKALA
                            SET_GUI_FORMS_ULTRACHART_BAR(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable, Me.varCurrentObj_Fin_Po_Grupama_Artikala.Promet_Po_GRUPAMA_ARTIKALA_DTable.DefaultView, "GRUPA_ARTIKALA", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                        Case Enum_FinReport_Data.VRSTE_PLACANJA
                            SET_GUI_FORMS_ULTRACHART_BAR(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_MAIN_DTable, Me.varCurrentObj_Fin_Po_Vrstama_Placanja.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                        Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                            SET_GUI_FORMS_ULTRACHART_BAR(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_MAIN_DTable, Me.varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.Promet_PO_NACINU_PLACANJA_MAIN_DTable.DefaultView, "np_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                        Case Enum_FinReport_Data.KASE
                            SET_GUI_FORMS_ULTRACHART_BAR(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable, Me.varCurrentObj_Fin_Po_Kasama.Promet_PO_KASAMA_DTable.DefaultView, "ks_name", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                        Case Enum_FinReport_Data.KATEGORIJA_POREZI
                            SET_GUI_FORMS_ULTRACHART_BAR(Me.UltraChart_Main, Me.varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable, Me.varCurrentObj_Fin_Po_Kategorijama_Porezi.Promet_PO_KATEGORIJAMA_DTable.DefaultView, "KATEGORIJA_ARTIKALA", "TOTAL", "<SERIES_LABEL>", "<DATA_VALUE:###,0.00>")

                    End Select
            End Select
        Catch ex As Exception
            ' Logged and swallowed, so a failed chart binding leaves the form open showing the
            ' previous chart.
            mod_log_ErrorFileWrite("3475039" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the skin's back colour and the shared label, text box and button styles, then
    ''' decides which controls are visible.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_period)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)

            SET_GUI_FORMS_RICH_TEXTBOX(Me.rtxt)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_graf_type)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_graf_labels)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            ' On the PC program type, all six buttons and their bottom panel are hidden and
            ' lab_F_options is shown. On every other type the reverse holds, so exactly one of the
            ' two ways of choosing options is visible.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.btn_graf_type.Visible = False
                Me.btn_graf_labels.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.lab_F_options.Visible = True
            Else
                Me.btn_graf_type.Visible = True
                Me.btn_graf_labels.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                Me.lab_F_options.Visible = False

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("3475006" & vbNewLine & ex.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Gives the six bottom buttons equal widths with var_RazmakIzmedjuBotuna pixels between each
    ''' pair, and lets the last one fill up to the panel's right edge. The panel height is read into
    ''' a variable that nothing here uses.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' USTANOVLJENJE ŠIRINE BOTUNA KOJI ĆE ISTO BITI JEDNAKI...
            Dim var_BrojBotuna_Sirina As Integer = 6
            Dim var_Sirina_Kontejnera As Integer = Panel_Bottom_Buttons.Width
            Dim var_Visina_Kontejnera As Integer = Panel_Bottom_Buttons.Height
            ' Width equals the container width minus five gaps, divided by six. CInt rounds to the
            ' nearest whole number, ties to even, so the result can round up. For example, with
            ' width 600 and gap 5: (600 - 25) / 6 = 95.83, which rounds to 96.
            Dim var_Sirina_Botuna As Integer = CInt(CDbl(var_Sirina_Kontejnera - ((var_BrojBotuna_Sirina - 1) * var_RazmakIzmedjuBotuna)) / CDbl(var_BrojBotuna_Sirina))
            Me.btn_graf_type.Width = var_Sirina_Botuna
            Me.btn_graf_labels.Width = var_Sirina_Botuna
            Me.UltraButton_down.Width = var_Sirina_Botuna
            Me.UltraButton_up.Width = var_Sirina_Botuna
            Me.UltraButton_Tisak.Width = var_Sirina_Botuna
            Me.UltraButton_Cancel.Width = var_Sirina_Botuna

            ' Only X changes, and each button keeps the Y set in the designer. Button n sits at
            ' n*(width+gap). With the example above, the positions are 0, 101, 202, 303, 404 and
            ' 505.
            Me.btn_graf_type.Location = New Point(0, Me.btn_graf_type.Location.Y)
            Me.btn_graf_labels.Location = New Point(var_Sirina_Botuna + var_RazmakIzmedjuBotuna, Me.btn_graf_labels.Location.Y)
            Me.UltraButton_down.Location = New Point(2 * var_Sirina_Botuna + (2 * var_RazmakIzmedjuBotuna), Me.UltraButton_down.Location.Y)
            Me.UltraButton_up.Location = New Point(3 * var_Sirina_Botuna + (3 * var_RazmakIzmedjuBotuna), Me.UltraButton_up.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(4 * var_Sirina_Botuna + (4 * var_RazmakIzmedjuBotuna), Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(5 * var_Sirina_Botuna + (5 * var_RazmakIzmedjuBotuna), Me.UltraButton_Cancel.Location.Y)

            ' Makes up for the rounding. In the example, six 96-pixel buttons plus the gaps need
            ' 601 pixels, so Cancel shrinks to 600 - 505 = 95 and ends exactly at the right edge.
            ' When the width rounds down, Cancel grows instead.
            Me.UltraButton_Cancel.Width = var_Sirina_Kontejnera - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            ' A failure here is logged, and the buttons keep whatever sizes they had at that
            ' point.
            mod_log_ErrorFileWrite("3475008" & vbNewLine & ex.ToString)
        End Try
    End Sub


    'EXTERNAL SETTING OF DATA
    Public Sub SetData_FINANC_PO_DJELATNICIMA(ByVal IN_OBJ As cls_izvj_Fin_DJELATNICI)
        Try

            ' Records the report kind so that DISPLAY_RESULT_BASED_ON_SET_VALUES and
            ' SetChartType_AccordingToIndex both read the employee object. The objects from other
            ' SetData_ calls stay in their fields but are no longer used.
            enum_FinRepData = Enum_FinReport_Data.DJELATNICI
            varCurrentObj_Fin_Po_Djelatnicima = IN_OBJ
            ' The labels are filled at once, but the chart is drawn only when
            ' DISPLAY_RESULT_BASED_ON_SET_VALUES is called.
            Me.lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)

            Me.lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            Me.lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            ' The format "####,##0.00" groups thousands and always shows two decimals. For
            ' example, 1234567.891 becomes "1,234,567.89" and zero becomes "0.00". The grouping
            ' and decimal symbols follow the current culture.
            Me.lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            Me.lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            Me.lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            Me.lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            Me.lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            ' All four tax totals use the same format. If the object throws on any property, the
            ' labels after that point keep their old text because the exception is caught below.
            Me.lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("3475012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the employee version, but for article groups. The chart will then
    ''' read the GRUPA_ARTIKALA column of this object's table.
    ''' </summary>
    Public Sub SetData_FINANC_PO_GRUPAMA_ARTIKALA(ByVal IN_OBJ As cls_izvj_Fin_GRUPE_ARTIKALA)
        Try

            ' The kind has to match the field set on the next line. Otherwise the chart code reads
            ' a different object's table, which may never have been set.
            enum_FinRepData = Enum_FinReport_Data.GRUPE_ARTIKALA
            varCurrentObj_Fin_Po_Grupama_Artikala = IN_OBJ
            Me.lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)

            Me.lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            Me.lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            Me.lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            Me.lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            Me.lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            Me.lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            Me.lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("3475014" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same steps for payment types. The chart will then use np_name from the object's
    ''' MAIN table.
    ''' </summary>
    Public Sub SetData_FINANC_PO_VRSTAMA_PLACANJA(ByVal IN_OBJ As cls_izvj_Fin_VRSTE_PLACANJA)
        Try

            enum_FinRepData = Enum_FinReport_Data.VRSTE_PLACANJA
            varCurrentObj_Fin_Po_Vrstama_Placanja = IN_OBJ
            Me.lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)

            Me.lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            Me.lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            Me.lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            Me.lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            Me.lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            Me.lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            Me.lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("3475015" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same steps for payment types with taxes, stored in a separate field from the
    ''' plain payment-type object. The chart still uses np_name.
    ''' </summary>
    Public Sub SetData_FINANC_PO_VRSTAMA_PLACANJA_POREZI(ByVal IN_OBJ As cls_izvj_Fin_VRSTE_PLACANJA_POREZI)
        Try

            enum_FinRepData = Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
            varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi = IN_OBJ
            Me.lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)

            Me.lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            Me.lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            Me.lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            Me.lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            Me.lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            Me.lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            Me.lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            ' Logged with this method's own code, and the exception is swallowed like in the other
            ' setters.
            mod_log_ErrorFileWrite("36774415" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same steps for cash registers. The chart will then use the ks_name column of
    ''' Promet_PO_KASAMA_DTable.
    ''' </summary>
    Public Sub SetData_FINANC_PO_KASAMA(ByVal IN_OBJ As cls_izvj_Fin_KASE)
        Try

            ' Selects the register report for the later display and chart calls.
            enum_FinRepData = Enum_FinReport_Data.KASE
            varCurrentObj_Fin_Po_Kasama = IN_OBJ
            Me.lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)

            Me.lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            Me.lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            Me.lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            Me.lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            Me.lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            Me.lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            Me.lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("3475016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps for tax categories. The chart will then use the KATEGORIJA_ARTIKALA
    ''' column of Promet_PO_KATEGORIJAMA_DTable.
    ''' </summary>
    Public Sub SetData_FINANC_PO_KATEGORIJAMA_POREZI(ByVal IN_OBJ As cls_izvj_Fin_KATEGORIJE_POREZI)
        Try

            ' Selects the tax category report for DISPLAY_RESULT_BASED_ON_SET_VALUES, which calls
            ' DisplayResult_FINANC_PO_KATEGORIJAMA_POREZI.
            enum_FinRepData = Enum_FinReport_Data.KATEGORIJA_POREZI
            varCurrentObj_Fin_Po_Kategorijama_Porezi = IN_OBJ
            Me.lbl_uk_broj_racuna.Text = CStr(IN_OBJ.UkupanBrojRacuna)

            Me.lbl_pocetni_racun.Text = IN_OBJ.PocetniRacunFull
            Me.lbl_zavrsni_racun.Text = IN_OBJ.ZavrsniRacunFull
            Me.lbl_dnevni_polog.Text = IN_OBJ.DnevniPolog.ToString("####,##0.00")
            Me.lbl_stanje_gotovine.Text = IN_OBJ.UkupnoUKasi.ToString("####,##0.00")

            Me.lbl_osnovica.Text = IN_OBJ.tot_OSNOVICA.ToString("####,##0.00")
            Me.lbl_pdv.Text = IN_OBJ.tot_PDV.ToString("####,##0.00")
            Me.lbl_pov_nak.Text = IN_OBJ.tot_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_ukupno.Text = IN_OBJ.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            ' Any exception while filling the labels is logged with this code and swallowed, so
            ' the caller cannot tell that the labels were only partly filled.
            mod_log_ErrorFileWrite("3475016" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
