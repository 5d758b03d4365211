' Keeps the form's linked price fields consistent. When an edited text box is validated,
' RecalculateAll_AfrerValidate chooses which group to recompute from it, then refreshes the
' zaduzenje and marza figures. The fields themselves are the shared state: each step parses the
' text the step before it wrote, formats its results with two decimals and writes them back, so
' the order nab, kalk, zaduzenje, marza matters. Price conversions are delegated to
' mod_KALKULACIJA_CIJENA and parsing to mod_CONVERT_DATA. SetView_READ_ONLY and SetView_EDIT swap
' input boxes for labels, and one KeyDown handler drives focus movement and the PDV group
' shortcuts.
Option Explicit On

Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_PRIMKA_Stavka
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the validated box's Name string, so a name not listed in the Select runs only
    ''' the final two recalculations. Unit-price and total edits first rebuild the nab fields and
    ''' then kalk VPC from kalk MPC, which keeps the entered selling MPC fixed while its VPC
    ''' follows.
    ''' </summary>
    Public Sub RecalculateAll_AfrerValidate(ByVal inObj As System.Windows.Forms.TextBox)
        Try
            Dim varName As String = inObj.Name
            Select Case varName:

                ' The six nab cases make the same two calls; the box is passed on so
                ' Recalculate_NABAVA_BasedOn_NABAVA can tell whether txt_nab_VPC or osnovna VPC
                ' was the one typed.
                Case "txt_nab_pdv_grupa"
                
                    Me.Recalculate_NABAVA_BasedOn_NABAVA(inObj)
                    ' Runs after the nab step; kalk MPC is kept as entered and kalk VPC is
                    ' re-derived from it with the kalk PDV percentage and povratna naknada.
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                Case "txt_nab_kolicina"

                    Me.Recalculate_NABAVA_BasedOn_NABAVA(inObj)
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                Case "txt_nab_zavisni_trosak"

                    Me.Recalculate_NABAVA_BasedOn_NABAVA(inObj)
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                Case "txt_nab_rabat"

                    Me.Recalculate_NABAVA_BasedOn_NABAVA(inObj)
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                Case "txt_nab_VPC"

                    Me.Recalculate_NABAVA_BasedOn_NABAVA(inObj)
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                Case "txt_nab_osnovna_VPC"

                    Me.Recalculate_NABAVA_BasedOn_NABAVA(inObj)
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                ' Editing a total works backwards: the total becomes the source and the unit
                ' prices are derived from it by dividing by the quantity.
                Case "txt_tot_osnovica"

                    Me.Recalculate_NABAVA_BasedOn_TOTAL_VPC()
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                Case "txt_tot_ukupno"

                    Me.Recalculate_NABAVA_BasedOn_TOTAL_MPC()
                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

                ' The three kalk cases recompute only other kalk fields and leave every nab and
                ' tot field as it is.
                Case "txt_kalk_marza_postotak"

                    Me.Recalculate_KALUKACIJA_BasedOn_MARZA_POSTOTAK()

                Case "txt_kalk_VPC"

                    Me.Recalculate_KALUKACIJA_BasedOn_VPC()

                Case "txt_kalk_MPC"

                    Me.Recalculate_KALUKACIJA_BasedOn_MPC()

            End Select

            ' Both run for every case. ZADUZENJE must come first because MARZA reads
            ' lbl_zaduzenje_VPC, which ZADUZENJE writes.
            Me.Recalculate_ZADUZENJE()
            Me.Recalculate_MARZA()

        Catch ex As Exception
            ' Each called method has its own Try, so a failure inside one is logged there and the
            ' later calls still run; only an exception raised directly here, such as from
            ' inObj.Name, reaches this handler.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Unit-price path. The Name of inTextBox decides which way the rabat conversion goes, and the
    ''' totals are then rebuilt from quantity times the unit prices.
    ''' </summary>
    Public Sub Recalculate_NABAVA_BasedOn_NABAVA(ByVal inTextBox As System.Windows.Forms.TextBox)
        Try
            Dim varPDV_Postotak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(lbl_nab_pdv_postotak.Text.Trim)
            Dim varKolicina As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_kolicina.Text.Trim)
            Dim varRabat As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_rabat.Text.Trim)
            Dim varZavisniTrosak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)

            Dim varNabavna_VPC As Double
            Dim varNabavnaOsnovna_VPC As Double
            Dim varNabavna_MPC As Double
            Dim varNabavna_TOT_Osnovica As Double
            Dim varNabavna_TOT_MPC As Double
            Dim varNabavna_TOT_PDV As Double

            Select Case inTextBox.Name
                ' When the discounted VPC itself was typed, osnovna VPC is derived back from it.
                ' Every other trigger treats osnovna VPC as the source and re-derives VPC, so
                ' typing a new rabat keeps osnovna VPC fixed and changes VPC.
                Case "txt_nab_VPC"
                    varNabavna_VPC = mod_convert_data_STRING_To_DOUBLE(txt_nab_VPC.Text.Trim)
                    varNabavnaOsnovna_VPC = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom(varNabavna_VPC, varRabat)
                Case Else
                    varNabavnaOsnovna_VPC = mod_convert_data_STRING_To_DOUBLE(txt_nab_osnovna_VPC.Text.Trim)
                    varNabavna_VPC = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_VPCsaRabatom_From_OsnovnaVPC(varNabavnaOsnovna_VPC, varRabat)
            End Select

            ' The third argument is 0 here, whereas the kalk methods pass the povratna naknada
            ' label value.
            varNabavna_MPC = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_MPC_From_VPC(varNabavna_VPC, varPDV_Postotak, 0)

            ' Formatting with "####,##0.00" rounds the shown values to two decimals, and later
            ' steps re-read these texts, so kalk, zaduzenje and marza work from the rounded
            ' figures.
            txt_nab_osnovna_VPC.Text = varNabavnaOsnovna_VPC.ToString("####,##0.00")
            txt_nab_VPC.Text = varNabavna_VPC.ToString("####,##0.00")
            lbl_nab_MPC.Text = varNabavna_MPC.ToString("####,##0.00")

            ' Totals use the unrounded unit values. For example, quantity 3 and VPC 50 give
            ' osnovica 150; with a unit MPC of 62.5 the total MPC is 187.5 and the PDV total is
            ' 187.5 − 150 = 37.5. PDV is always the difference, not a separate percentage product.
            varNabavna_TOT_Osnovica = varKolicina * varNabavna_VPC
            varNabavna_TOT_MPC = varKolicina * varNabavna_MPC
            varNabavna_TOT_PDV = varNabavna_TOT_MPC - varNabavna_TOT_Osnovica

            txt_tot_osnovica.Text = varNabavna_TOT_Osnovica.ToString("####,##0.00")
            lbl_tot_pdv.Text = varNabavna_TOT_PDV.ToString("####,##0.00")
            txt_tot_ukupno.Text = varNabavna_TOT_MPC.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744013" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Total osnovica is the source. It derives total MPC and PDV, then unit VPC as total divided
    ''' by quantity, then osnovna VPC and unit MPC from that unit VPC. txt_tot_osnovica is not
    ''' rewritten, so it keeps the text as typed.
    ''' </summary>
    Public Sub Recalculate_NABAVA_BasedOn_TOTAL_VPC()
        Try
            Dim varPDV_Postotak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(lbl_nab_pdv_postotak.Text.Trim)
            Dim varNabavna_TOT_Osnovica As Double = mod_convert_data_STRING_To_DOUBLE(txt_tot_osnovica.Text)
            ' Naknada is 0 here as in the unit-price path, so total MPC is derived from osnovica
            ' and the nab PDV percentage alone.
            Dim varNabavna_TOT_MPC As Double = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_MPC_From_VPC(varNabavna_TOT_Osnovica, varPDV_Postotak, 0)

            Dim varNabavna_TOT_PDV As Double = varNabavna_TOT_MPC - varNabavna_TOT_Osnovica

            lbl_tot_pdv.Text = varNabavna_TOT_PDV.ToString("####,##0.00")
            txt_tot_ukupno.Text = varNabavna_TOT_MPC.ToString("####,##0.00")

            'ONDA ISPOČETKA

            Dim varKolicina As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_kolicina.Text.Trim)
            Dim varRabat As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_rabat.Text.Trim)
            Dim varZavisniTrosak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)

            Dim varNabavna_VPC As Double
            ' Guard against a zero quantity. Total 150 with quantity 3 gives unit VPC 50; with
            ' quantity 0 the unit VPC is 0, and osnovna VPC and unit MPC are then derived from 0.
            If varKolicina <> 0 Then
                varNabavna_VPC = varNabavna_TOT_Osnovica / varKolicina
            Else
                varNabavna_VPC = 0
            End If

            txt_nab_VPC.Text = varNabavna_VPC.ToString("####,##0.00")

            ' Osnovna VPC is derived back from the computed VPC with the current rabat, matching
            ' the direction used when txt_nab_VPC is typed.
            Dim varNabavnaOsnovna_VPC As Double = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom(varNabavna_VPC, varRabat)
            Dim varNabavna_MPC As Double = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_MPC_From_VPC(varNabavna_VPC, varPDV_Postotak, 0)

            txt_nab_osnovna_VPC.Text = varNabavnaOsnovna_VPC.ToString("####,##0.00")
            lbl_nab_MPC.Text = varNabavna_MPC.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the TOTAL_VPC path but starts from the gross total. Osnovica comes from total MPC
    ''' through Get_VPC_From_MPC with naknada 0, PDV is the difference, and the unit prices follow
    ''' from osnovica divided by quantity. txt_tot_ukupno is left as typed.
    ''' </summary>
    Public Sub Recalculate_NABAVA_BasedOn_TOTAL_MPC()
        Try
            Dim varPDV_Postotak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(lbl_nab_pdv_postotak.Text.Trim)
            Dim varNabavna_TOT_MPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_tot_ukupno.Text)
            Dim varNabavna_TOT_Osnovica As Double = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_VPC_From_MPC(varNabavna_TOT_MPC, varPDV_Postotak, 0)
            Dim varNabavna_TOT_PDV As Double = varNabavna_TOT_MPC - varNabavna_TOT_Osnovica

            lbl_tot_pdv.Text = varNabavna_TOT_PDV.ToString("####,##0.00")
            txt_tot_osnovica.Text = varNabavna_TOT_Osnovica.ToString("####,##0.00")

            Dim varKolicina As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_kolicina.Text.Trim)
            Dim varRabat As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_rabat.Text.Trim)
            Dim varZavisniTrosak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)

            Dim varNabavna_VPC As Double
            ' Same zero-quantity guard: with quantity 0 every unit price becomes 0 while the
            ' totals keep their values.
            If varKolicina <> 0 Then
                varNabavna_VPC = varNabavna_TOT_Osnovica / varKolicina
            Else
                varNabavna_VPC = 0
            End If

            txt_nab_VPC.Text = varNabavna_VPC.ToString("####,##0.00")

            Dim varNabavnaOsnovna_VPC As Double = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom(varNabavna_VPC, varRabat)
            Dim varNabavna_MPC As Double = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_MPC_From_VPC(varNabavna_VPC, varPDV_Postotak, 0)

            txt_nab_osnovna_VPC.Text = varNabavnaOsnovna_VPC.ToString("####,##0.00")
            lbl_nab_MPC.Text = varNabavna_MPC.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744015" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps kalk MPC as the source and re-derives only kalk VPC. It uses the kalk PDV percentage
    ''' and the povratna naknada label, not the nab PDV percentage.
    ''' </summary>
    Public Sub Recalculate_KALUKACIJA_BasedOn_MPC()
        Try

            Dim varNabavna_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_VPC.Text.Trim)
            Dim varNabavna_MPC As Double = mod_convert_data_STRING_To_DOUBLE(lbl_nab_MPC.Text.Trim)
            Dim varNabavna_ZavisniTrosak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)
            Dim varKalkulacija_PovratnaNaknada As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pov_naknada.Text.Trim)
            Dim varKalkulacija_PDV_postotak As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pdv_postotak.Text.Trim)

            Dim varKalkulacija_MPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_kalk_MPC.Text.Trim)
            Dim varKalkulacija_VPC As Double

            varKalkulacija_VPC = mod_kalkulacija_cijena_Get_VPC_From_MPC(varKalkulacija_MPC, varKalkulacija_PDV_postotak, varKalkulacija_PovratnaNaknada)
            txt_kalk_VPC.Text = varKalkulacija_VPC.ToString("####,##0.00")


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744016" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Inverse of the MPC path: kalk VPC is the source, and kalk MPC is derived with the same kalk
    ''' PDV percentage and naknada.
    ''' </summary>
    Public Sub Recalculate_KALUKACIJA_BasedOn_VPC()
        Try
            Dim varNabavna_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_VPC.Text.Trim)
            Dim varNabavna_MPC As Double = mod_convert_data_STRING_To_DOUBLE(lbl_nab_MPC.Text.Trim)
            Dim varNabavna_ZavisniTrosak As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)
            Dim varKalkulacija_PovratnaNaknada As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pov_naknada.Text.Trim)
            Dim varKalkulacija_PDV_postotak As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pdv_postotak.Text.Trim)

            Dim varKalkulacija_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_kalk_VPC.Text.Trim)
            Dim varKalkulacija_MPC As Double

            varKalkulacija_MPC = mod_kalkulacija_cijena_Get_MPC_From_VPC(varKalkulacija_VPC, varKalkulacija_PDV_postotak, varKalkulacija_PovratnaNaknada)
            txt_kalk_MPC.Text = varKalkulacija_MPC.ToString("####,##0.00")


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744017" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Margin-percentage path. It derives a selling VPC from a base price, the zavisni trosak and
    ''' the typed percentage, then kalk MPC from that VPC, so both kalk boxes change.
    ''' </summary>
    Public Sub Recalculate_KALUKACIJA_BasedOn_MARZA_POSTOTAK()
        Try
            Dim varNabavna_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_VPC.Text.Trim)
            Dim varNabavna_MPC As Double = mod_convert_data_STRING_To_DOUBLE(lbl_nab_MPC.Text.Trim)
            Dim varNabavna_ZavisniTrosak As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)
            Dim varKalkulacija_PovratnaNaknada As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pov_naknada.Text.Trim)
            Dim varKalkulacija_PDV_postotak As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pdv_postotak.Text.Trim)

            Dim varKalkulacija_MARZA_POSTOTAK As Double = mod_convert_data_STRING_To_DOUBLE(txt_kalk_marza_postotak.Text.Trim)
            Dim varKalkulacija_VPC As Double
            Dim varKalkulacija_MPC As Double
            Dim varNabavna_VPC_bazna As Double

            ' A config value of 0 takes the base from nab VPC; any other value takes it from
            ' lbl_nab_MPC, so the same percentage can give a different selling price depending on
            ' this setting.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_MARZA_IZRACUN = 0 Then 'NABAVNA_VPC
                varNabavna_VPC_bazna = varNabavna_VPC
            Else
                varNabavna_VPC_bazna = varNabavna_MPC
            End If

            varKalkulacija_VPC = mod_kalkulacija_cijena_Get_Prodajna_VPC_From_Nabavna_VPC(varNabavna_VPC_bazna, varNabavna_ZavisniTrosak, varKalkulacija_MARZA_POSTOTAK)
            varKalkulacija_MPC = mod_kalkulacija_cijena_Get_MPC_From_VPC(varKalkulacija_VPC, varKalkulacija_PDV_postotak, varKalkulacija_PovratnaNaknada)

            ' RecalculateAll_AfrerValidate then calls Recalculate_MARZA, which overwrites
            ' txt_kalk_marza_postotak with a percentage recomputed from the two-decimal VPC
            ' written here, so the shown value can differ slightly from what was typed.
            txt_kalk_MPC.Text = varKalkulacija_MPC.ToString("####,##0.00")
            txt_kalk_VPC.Text = varKalkulacija_VPC.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744018" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Line totals at kalk prices are each unit value times the quantity. For example, quantity 2,
    ''' kalk VPC 10, kalk MPC 12.5 and naknada 0.5 give naknada 1, VPC 20, MPC 25 and PDV 25 − 1 −
    ''' 20 = 4, so the PDV shown here excludes the naknada.
    ''' </summary>
    Public Sub Recalculate_ZADUZENJE()
        Try
            Dim varKolicina As Double = mod_CONVERT_DATA.mod_convert_data_STRING_To_DOUBLE(txt_nab_kolicina.Text.Trim)
            Dim varKalkulacija_PovratnaNaknada As Double = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pov_naknada.Text.Trim)
            Dim varKalkulacija_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_kalk_VPC.Text.Trim)
            Dim varKalkulacija_MPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_kalk_MPC.Text.Trim)

            Dim varKalkulacija_PDV As Double = varKalkulacija_MPC - varKalkulacija_VPC
            Dim varZaduzenje_PovratnaNaknada As Double = varKalkulacija_PovratnaNaknada * varKolicina
            Dim varZaduzenje_VPC As Double = varKalkulacija_VPC * varKolicina
            Dim varZaduzenje_MPC As Double = varKalkulacija_MPC * varKolicina
            Dim varZaduzenje_PDV As Double = varZaduzenje_MPC - varZaduzenje_PovratnaNaknada - varZaduzenje_VPC

            lbl_zaduzenje_pov_naknada.Text = varZaduzenje_PovratnaNaknada.ToString("####,##0.00")
            lbl_zaduzenje_VPC.Text = varZaduzenje_VPC.ToString("####,##0.00")
            lbl_zaduzenje_PDV.Text = varZaduzenje_PDV.ToString("####,##0.00")
            lbl_zaduzenje_MPC.Text = varZaduzenje_MPC.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("745618" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Computes the margin three ways through the calculation module: a total from tot osnovica
    ''' against lbl_zaduzenje_VPC, a per-unit value from nab VPC against kalk VPC, and a percentage
    ''' from the same unit pair. It depends on Recalculate_ZADUZENJE having already refreshed
    ''' lbl_zaduzenje_VPC.
    ''' </summary>
    Public Sub Recalculate_MARZA()
        Try

            Dim varKolicina As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_kolicina.Text.Trim)
            Dim varNABAVNA_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_VPC.Text.Trim)
            Dim varNABAVNA_VPC_total As Double = mod_convert_data_STRING_To_DOUBLE(txt_tot_osnovica.Text)

            Dim varZaduzenje_VPC As Double = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_VPC.Text)
            Dim varNabavna_ZavisniTrosak As Double = mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)
            Dim varKalkulacija_VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_kalk_VPC.Text.Trim)

            ' The same zavisni trosak value is passed to both the total and the per-unit call.
            Dim varMarza_total As Double = mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE(varNABAVNA_VPC_total, varNabavna_ZavisniTrosak, varZaduzenje_VPC)
            Dim varMarza_JMJ As Double = mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE(varNABAVNA_VPC, varNabavna_ZavisniTrosak, varKalkulacija_VPC)
            Dim varMarza_percent As Double = mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK(varNABAVNA_VPC, varNabavna_ZavisniTrosak, varKalkulacija_VPC)

            ' Writing the percentage back into the editable box keeps it in step with the current
            ' kalk VPC after an edit to any field, not only after a margin edit.
            txt_kalk_marza_postotak.Text = varMarza_percent.ToString("####,##0.00")

            lbl_kalk_marza.Text = varMarza_total.ToString("####,##0.00")
            lbl_kalk_marza_po_jmj.Text = varMarza_JMJ.ToString("####,##0.00")
            lbl_kalk_marza_percent.Text = varMarza_percent.ToString("####,##0.00")

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5634543548" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Hides each editable box and shows its label; the labels are not refreshed here, so they show
    ''' whatever text they already hold. On the TOUCH program type, Cancel is the only one of these
    ''' buttons left visible; other program types keep their buttons unchanged.
    ''' </summary>
    Public Sub SetView_READ_ONLY()
        Try
            Me.txt_nab_pdv_grupa.Visible = False
            Me.lbl_nab_pdv_grupa.Visible = True

            Me.txt_nab_kolicina.Visible = False
            Me.lbl_nab_kolicina.Visible = True

            Me.txt_nab_zavisni_trosak.Visible = False
            Me.lbl_nab_zavisni_trosak.Visible = True

            Me.txt_nab_osnovna_VPC.Visible = False
            Me.lbl_nab_osnovna_VPC.Visible = True

            Me.txt_nab_rabat.Visible = False
            Me.lbl_nab_rabat.Visible = True

            Me.txt_nab_VPC.Visible = False
            Me.lbl_nab_VPC.Visible = True

            Me.txt_tot_osnovica.Visible = False
            Me.lbl_tot_osnovica.Visible = True

            Me.txt_tot_ukupno.Visible = False
            Me.lbl_tot_ukupno.Visible = True

            ' lbl_kalk_marza is shown here and also stays visible in SetView_EDIT.
            Me.txt_kalk_marza_postotak.Visible = False
            Me.lbl_kalk_marza.Visible = True

            Me.txt_kalk_VPC.Visible = False
            Me.lbl_kalk_VPC.Visible = True

            Me.txt_kalk_MPC.Visible = False
            Me.lbl_kalk_MPC.Visible = True

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Me.UltraButton_nab_PDV_Select.Visible = False
                Me.UltraButton_nab_PDV_Clear.Visible = False
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_Keyboard.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744019" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of SetView_READ_ONLY. On TOUCH all seven buttons become visible again; on other
    ''' program types the buttons are left unchanged.
    ''' </summary>
    Public Sub SetView_EDIT()
        Try
            Me.txt_nab_pdv_grupa.Visible = True
            Me.lbl_nab_pdv_grupa.Visible = False

            Me.txt_nab_kolicina.Visible = True
            Me.lbl_nab_kolicina.Visible = False

            Me.txt_nab_zavisni_trosak.Visible = True
            Me.lbl_nab_zavisni_trosak.Visible = False

            Me.txt_nab_osnovna_VPC.Visible = True
            Me.lbl_nab_osnovna_VPC.Visible = False

            Me.txt_nab_rabat.Visible = True
            Me.lbl_nab_rabat.Visible = False

            Me.txt_nab_VPC.Visible = True
            Me.lbl_nab_VPC.Visible = False

            Me.txt_tot_osnovica.Visible = True
            Me.lbl_tot_osnovica.Visible = False

            Me.txt_tot_ukupno.Visible = True
            Me.lbl_tot_ukupno.Visible = False

            Me.txt_kalk_marza_postotak.Visible = True
            Me.lbl_kalk_marza.Visible = True

            Me.txt_kalk_VPC.Visible = True
            Me.lbl_kalk_VPC.Visible = False

            Me.txt_kalk_MPC.Visible = True
            Me.lbl_kalk_MPC.Visible = False

            
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Me.UltraButton_nab_PDV_Select.Visible = True
                Me.UltraButton_nab_PDV_Clear.Visible = True
                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_Keyboard.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all eleven editable boxes listed in Handles, so keyboard behaviour is the
    ''' same across the form apart from the PDV group shortcuts.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_nab_VPC.KeyDown, txt_nab_osnovna_VPC.KeyDown, txt_nab_zavisni_trosak.KeyDown, txt_nab_rabat.KeyDown, txt_nab_pdv_grupa.KeyDown, txt_nab_kolicina.KeyDown, txt_kalk_MPC.KeyDown, txt_kalk_marza_postotak.KeyDown, txt_kalk_VPC.KeyDown, txt_tot_osnovica.KeyDown, txt_tot_ukupno.KeyDown
        Try
            ' The implicit cast from sender holds because the Handles list contains only text
            ' boxes.
            Dim in_txt_Obj As TextBox = sender

            ' Return and Down move forward through the tab order, skipping controls without
            ' TabStop and wrapping from the last control to the first; Up moves backward the same
            ' way.
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf e.KeyCode = Keys.F4 Then

                ' F4 only acts on the PDV group box, where it opens the group selection; F4 in any
                ' other box does nothing.
                Select Case in_txt_Obj.Name

                    Case "txt_nab_pdv_grupa"
                        Me.StartOption_Select_PDV_Grupa()

                End Select

            ElseIf e.KeyCode = Keys.Back Then

                ' Backspace on the PDV group box clears the whole group, not one character: code,
                ' name label, ID and percentage are all reset.
                Select Case in_txt_Obj.Name

                    Case "txt_nab_pdv_grupa"
                        txt_nab_pdv_grupa.Text = ""
                        lbl_nab_pdv_grupa.Text = ""
                        ' An ID of -1 and a percentage of "0" mark the group as unset;
                        ' Recalculate_NABAVA_BasedOn_NABAVA then reads the 0 from
                        ' lbl_nab_pdv_postotak when it recomputes nab MPC.
                        lbl_nab_pdv_ID.Text = "-1"
                        lbl_nab_pdv_postotak.Text = "0"
                        txt_nab_pdv_grupa.Select()
                        txt_nab_pdv_grupa.Focus()
                        ' DoEvents lets pending window messages, such as repainting the cleared
                        ' fields and the focus change, be processed before the recalculation runs.
                        System.Windows.Forms.Application.DoEvents()

                        ' Passing the PDV box selects its case, which rebuilds nab from osnovna
                        ' VPC and then refreshes kalk VPC, zaduzenje and marza.
                        Me.RecalculateAll_AfrerValidate(txt_nab_pdv_grupa)
                End Select
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744021" & vbCrLf & ex.ToString)
        End Try
    End Sub


End Class
