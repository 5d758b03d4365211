''' <summary>
''' Converts stored kuna prices to euro at the fixed rate in var_EURO_TECAJ_Dbl, in the database of
''' the hard-coded conversion year. The flow is: the ASK dialog stores a rounding mode in the shared
''' var_Enum_KONVERZIJA_TYPE, then CIJENA_DO_WORK rewrites every article's prices using that mode.
''' POCETNO_STANJE separately converts the opening-stock rows and recomputes their totals without
''' applying the rounding mode. The ASK step must therefore run before the price conversion, because
''' the conversion reads the mode field and does not pass it in. Set_NOVI_POLOG asks the user for a
''' new automatic float in euro and saves it to the config file.
''' </summary>
Public Module mod_KONVERZIJA_EURO

    Public Enum Enum_Valuta
        KUNA = 1
        EURO = 2
    End Enum

    ''' <summary>
    ''' Shared between the ASK dialog (which writes it) and the article conversion (which reads it).
    ''' Its default value of 0 matches no rounding case, so prices then pass through unrounded.
    ''' </summary>
    Public var_Enum_KONVERZIJA_TYPE As Enum_KONVERZIJA_TYPE
    Public Enum Enum_KONVERZIJA_TYPE
        BEZ_ZAOKRUZIVANJA = 1
        ZAOKRUZIVANJE_DESETICE = 2
        ZAOKRUZIVANJE_PEDESETICE = 3
        ZAOKRUZIVANJE_CIJELI_BROJ = 4
    End Enum


    Public str_PRINT_KN As String = "kn"
    Public str_PRINT_UKUPNO_KN As String = "Ukupno (Kn):"

    Public str_frmPrintA4_lbl_UKUPNO_KN As String = "Ukupno (Kn):"

    Public str_Print_EURO_TECAJ As String = "Tečaj EUR/kn: 7,53450"
    ''' <summary>
    ''' The divisor and multiplier for both conversion helpers. It must match the rate text printed
    ''' in str_Print_EURO_TECAJ.
    ''' </summary>
    Public var_EURO_TECAJ_Dbl As Double = 7.5345

    ''' <summary>
    ''' Returns 0 only when the dialog is not confirmed with OK. It returns 1 when a choice is made,
    ''' and also when the current year is not the conversion year and no dialog is shown.
    ''' </summary>
    Public Function mod_database_Action_NOVA_POSLOVNA_GODINA_KONVERZIJA_ASK() As Integer
        If Now.Year <> 2023 Then Return 1
        Using objForm As New Frm_Konverzija_OTVARANJE_GODINE
        objForm.ShowDialog()
        If objForm.DialogResult <> DialogResult.OK Then Return 0
        ' A button name that matches none of the cases leaves var_Enum_KONVERZIJA_TYPE at its
        ' previous value.
        Select Case objForm.Sel_Btn_Name
            Case "btn_Option_BEZ_ZAOKRUZIVANJA"
                var_Enum_KONVERZIJA_TYPE = Enum_KONVERZIJA_TYPE.BEZ_ZAOKRUZIVANJA
            Case "btn_Option_ZAOKRUZIVAJE_DESETICE"
                var_Enum_KONVERZIJA_TYPE = Enum_KONVERZIJA_TYPE.ZAOKRUZIVANJE_DESETICE
            Case "btn_Option_ZAOKRUZIVAJE_PEDESETICE"
                var_Enum_KONVERZIJA_TYPE = Enum_KONVERZIJA_TYPE.ZAOKRUZIVANJE_PEDESETICE
            Case "btn_Option_ZAOKRUZIVAJE_CIJELI_BROJ"
                var_Enum_KONVERZIJA_TYPE = Enum_KONVERZIJA_TYPE.ZAOKRUZIVANJE_CIJELI_BROJ
        End Select
        End Using
        Return 1
    End Function

    ''' <summary>
    ''' Uses whatever mode the ASK dialog stored, so ASK must be called before this.
    ''' </summary>
    Public Sub mod_database_Action_NOVA_POSLOVNA_GODINA_KONVERZIJA_CIJENA_DO_WORK()
        If Now.Year <> 2023 Then Exit Sub
        mod_KONVERZIJA_EURO_Start_Conversion_ARTIKLI(var_Enum_KONVERZIJA_TYPE)
    End Sub

    Public Sub mod_database_Action_NOVA_POSLOVNA_GODINA_KONVERZIJA_POCETNO_STANJE()
        If Now.Year <> 2023 Then Exit Sub
        mod_KONVERZIJA_EURO_Start_Conversion_POCETNO_STANJE()
    End Sub


    ''' <summary>
    ''' Converts kuna to euro by dividing by the rate, without rounding, e.g. 100 / 7.5345 =
    ''' 13.2723… Callers do the rounding.
    ''' </summary>
    Public Function mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(ByVal in_value As Double) As Double
        Dim var_output_value As Double

        var_output_value = in_value / var_EURO_TECAJ_Dbl

        Return var_output_value
    End Function

    ''' <summary>
    ''' Converts euro to kuna by multiplying by the rate, e.g. 1 × 7.5345 = 7.5345.
    ''' </summary>
    Public Function mod_KONVERZIJA_EURO_Convert_E_U_R_O___TO___K_U_N_A(ByVal in_value As Double) As Double
        Dim var_output_value As Double

        var_output_value = in_value * var_EURO_TECAJ_Dbl

        Return var_output_value
    End Function

    ''' <summary>
    ''' Has no error handling, so any database or conversion failure propagates to the caller,
    ''' unlike the opening-stock conversion.
    ''' </summary>
    Private Sub mod_KONVERZIJA_EURO_Start_Conversion_ARTIKLI(ByVal in_Enum As Enum_KONVERZIJA_TYPE)

        ' Builds its own connection to the conversion year's database from the global host, user
        ' and password, rather than using the current connection.
        Dim objSettings As New cls_settings_dbase
        ' - DATABASE
        objSettings.DBase_HOST = var_Config_DBASE.DBase_HOST
        objSettings.DBase_USER = var_Config_DBASE.DBase_USER
        objSettings.DBase_PASSWORD = var_Config_DBASE.DBase_PASSWORD
        objSettings.CurrentBussinessYear = 2023
        objSettings.DBase_DBASE_NAME = DBNamePrefix & "2023"
        objSettings.Recalculate_CONNECTION_STRING()
        Dim objDB As New cls_db_DATABASE(objSettings)

        Dim objArtikli As cls_osn_ARTIKAL_List = objDB.DBase_Get_ARTIKLI_LISTA(New cls_osn_ARTIKAL_List)

        Dim objArtikl As cls_osn_ARTIKAL_Item
        Dim varNewMPC As Double
        Dim var_povratna As Double
        Dim var_pdv As Double

        ' For each article, MPC 1 is converted, rounded to 2 places and then passed through the
        ' chosen rounding mode. For example, 100 kn becomes 13.27, then 13.3, 13.5 or 13 depending
        ' on the mode. The refund fee is converted and rounded but not mode-rounded.
        For Each dtRow As DataRow In objArtikli.Lista_DTable.Rows

            objArtikl = mod_objects_from_row_Get_ARTIKAL_From_DataRow(dtRow)
            ' - MATH
            varNewMPC = mod_public_ROUND_DOUBLE(mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(objArtikl.cijena_mpc_1), 2)
            ' - ISPRAVLJAVANJE VREIJEDNOSTI

            varNewMPC = mod_KONVERZIJA_EURO___ZAOKRUZIVANJE(varNewMPC, in_Enum)

            ' - MATH
            var_povratna = mod_public_ROUND_DOUBLE(mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(objArtikl.povratna_naknada), 2)
            ' VPC is recomputed from the already mode-rounded MPC, so the stored VPC stays
            ' consistent with the final MPC.
            var_pdv = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_VPC_From_MPC(varNewMPC, objArtikl.pdv_postotak, var_povratna)


            objArtikl.povratna_naknada = var_povratna
            objArtikl.cijena_mpc_1 = varNewMPC
            objArtikl.cijena_vpc = var_pdv


            '  ' - CJENICI

            If Not (objArtikl.cijena_mpc_2 = -1 Or objArtikl.cijena_mpc_2 = 0) Then objArtikl.cijena_mpc_2 = mod_public_ROUND_DOUBLE(mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(objArtikl.cijena_mpc_2), 2)
            ' MPC 2 and 3 are converted only when they are not -1 or 0, so those values stay
            ' unchanged. They get 2-place rounding but not the chosen rounding mode.
            If Not (objArtikl.cijena_mpc_3 = -1 Or objArtikl.cijena_mpc_3 = 0) Then objArtikl.cijena_mpc_3 = mod_public_ROUND_DOUBLE(mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(objArtikl.cijena_mpc_3), 2)

            ' Each article is written back inside the loop, so a failure partway through leaves
            ' earlier articles already in euro.
            objDB.DBase_Update_ARTIKLI(objArtikl)

        Next


    End Sub


    ''' <summary>
    ''' Reads the opening-stock rows from the conversion year's database and converts their unit
    ''' prices. It then recomputes the row totals and writes them back. Any exception is caught and
    ''' shown in a message box.
    ''' </summary>
    Public Sub mod_KONVERZIJA_EURO_Start_Conversion_POCETNO_STANJE()

        Try
            Dim objSettings As New cls_settings_dbase
            ' - DATABASE
            objSettings.DBase_HOST = var_Config_DBASE.DBase_HOST
            objSettings.DBase_USER = var_Config_DBASE.DBase_USER
            objSettings.DBase_PASSWORD = var_Config_DBASE.DBase_PASSWORD
            objSettings.CurrentBussinessYear = 2023
            objSettings.DBase_DBASE_NAME = DBNamePrefix & "2023"
            objSettings.Recalculate_CONNECTION_STRING()
            Dim objDB As New cls_db_DATABASE(objSettings)
            Dim objPS As cls_sklad_POCETNO_STANJE_List = objDB.DBase_Skladiste_Get_POCETNO_STANJE()

            '' - UPDATE
            Dim objPS_Work As New cls_sklad_POCETNO_STANJE_List
            ' The rows are edited on a copy of the loaded table, and that copy is what gets saved.
            objPS_Work.ArtikliDTable = objPS.ArtikliDTable.Copy()
            Dim var_vpc_nabavna As Double
            Dim var_kolicina As Double
            Dim var_postotak As Double
            Dim varNewMPC As Double
            Dim var_povratna As Double
            Dim varNewVPC As Double
            Dim var_uk_vpc_nabavna As Double
            Dim var_nabava_ukupno_pdv As Double
            Dim var_uk_pov As Double
            Dim var_ukupno_zaduzenje_vpc As Double
            Dim var_ukupno_zaduzenje_mpc As Double
            Dim var_ukupno_zaduzenje_pdv As Double

            For Each dtRow As DataRow In objPS_Work.ArtikliDTable.Rows
                ' - MATH
                var_vpc_nabavna = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(dtRow("ps_vpc_nabavna")))
                varNewMPC = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(dtRow("ps_mpc")))
                var_povratna = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(dtRow("ps_pov_naknada")))
                var_kolicina = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(dtRow("ps_kolicina")))
                var_postotak = CDbl(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(dtRow("gpdv_postotak")))
                ' Only the purchase VPC, MPC and refund fee are currency amounts; quantity and VAT
                ' percent stay as they are.
                var_vpc_nabavna = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(var_vpc_nabavna)
                varNewMPC = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(varNewMPC)
                var_povratna = mod_KONVERZIJA_EURO_Convert_K_U_N_A___TO___E_U_R_O(var_povratna)
                ' - FORMAT
                var_vpc_nabavna = mod_public_ROUND_DOUBLE(var_vpc_nabavna, 2)
                varNewMPC = mod_public_ROUND_DOUBLE(varNewMPC, 2)
                var_povratna = mod_public_ROUND_DOUBLE(var_povratna, 2)
                ' - CALC
                varNewVPC = mod_public_ROUND_DOUBLE(mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_VPC_From_MPC(varNewMPC, var_postotak, var_povratna), 2)
                ' - MATH
                var_uk_vpc_nabavna = mod_public_ROUND_DOUBLE(var_vpc_nabavna * var_kolicina, 2)
                ' Purchase VAT is taken from the rounded purchase total, e.g. 10.00 × 25 / 100 =
                ' 2.50.
                var_nabava_ukupno_pdv = mod_public_ROUND_DOUBLE(var_uk_vpc_nabavna * var_postotak / 100, 2)

                var_uk_pov = mod_public_ROUND_DOUBLE(var_povratna * var_kolicina, 2)

                '' - FINAL MATH
                var_ukupno_zaduzenje_vpc = varNewVPC * var_kolicina
                ' The charge totals are not rounded. For example, MPC 13.27 × quantity 3 = 39.81,
                ' and VAT is the MPC total minus the VPC total.
                var_ukupno_zaduzenje_mpc = varNewMPC * var_kolicina
                var_ukupno_zaduzenje_pdv = var_ukupno_zaduzenje_mpc - var_ukupno_zaduzenje_vpc

                dtRow("ps_vpc_nabavna") = var_vpc_nabavna
                dtRow("ps_pov_naknada") = var_povratna
                dtRow("ps_vpc") = varNewVPC
                dtRow("ps_mpc") = varNewMPC

                dtRow("ps_nabava_ukupno_pdv") = var_nabava_ukupno_pdv

                dtRow("ps_nabava_ukupno_vpc") = var_uk_vpc_nabavna

                dtRow("ps_uk_pov_naknada") = var_uk_pov
                dtRow("ps_zaduzenje_vpc") = var_ukupno_zaduzenje_vpc
                dtRow("ps_zaduzenje_pdv") = var_ukupno_zaduzenje_pdv
                dtRow("ps_zaduzenje_mpc") = var_ukupno_zaduzenje_mpc

            Next

            ' The view is pointed at the copied table before the update is called.
            objPS_Work.ArtikliDView = objPS_Work.ArtikliDTable.DefaultView
            objDB.DBase_Skladiste_Update_POCETNO_STANJE(objPS_Work)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Applies the selected rounding mode to an already 2-place euro price. Modes other than the
    ''' four listed return the input unchanged.
    ''' </summary>
    Private Function mod_KONVERZIJA_EURO___ZAOKRUZIVANJE(ByVal in_Val As Double, ByVal in_Enum As Enum_KONVERZIJA_TYPE) As Double
        Dim var_output As Double = in_Val
        Select Case in_Enum
            Case Enum_KONVERZIJA_TYPE.BEZ_ZAOKRUZIVANJA
                var_output = in_Val
            Case Enum_KONVERZIJA_TYPE.ZAOKRUZIVANJE_DESETICE
                var_output = mod_public_ROUND_DOUBLE(in_Val, 1)
                ' Keeps very small prices from becoming zero, e.g. 0.04 rounds to 0.0 and is
                ' raised to 0.1.
                If var_output = 0 Then var_output = 0.1
            Case Enum_KONVERZIJA_TYPE.ZAOKRUZIVANJE_PEDESETICE
                Dim var_ceo As Double = Math.Floor(in_Val)
                ' The fractional part is rounded to 2 places before comparing. For example, 13.27
                ' gives 0.27, which is in [0.25, 0.75), so the result is 13.5. A fraction of 0.80
                ' gives 14, and 0.10 gives 13. A fraction of exactly 0 leaves the value unchanged.
                Dim var_rem As Double = mod_public_ROUND_DOUBLE(in_Val - var_ceo, 2)
                If var_rem <> 0 Then
                    If var_rem < 0.25 Then
                        var_output = var_ceo
                    ElseIf var_rem >= 0.25 And var_rem < 0.75 Then
                        var_output = var_ceo + 0.5
                    Else
                        var_output = var_ceo + 1
                    End If
                End If
            Case Enum_KONVERZIJA_TYPE.ZAOKRUZIVANJE_CIJELI_BROJ
                ' CInt rounds to the nearest integer with halves going to even, e.g. 2.5 → 2 and
                ' 3.5 → 4. A result of 0 is raised to 1.
                var_output = CInt(in_Val)
                If var_output = 0 Then var_output = 1
        End Select
        Return var_output
    End Function


    ''' <summary>
    ''' Does nothing unless an automatic float is configured. It shows the current value, labelled
    ''' in kuna, and stores the entered number as-is, because the user types the euro amount
    ''' directly.
    ''' </summary>
    Public Sub mod_KONVERZIJA_EURO_Set_NOVI_POLOG()

        If varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = -1 Then Exit Sub
        If varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = 0 Then Exit Sub
        Dim msg As String = "TRENUTNA POSTAVKA AUTOMATSKOG POLOGA U BLUE POS SUSTAVU IMA POSTAVLJENU VRIJEDNOST "
        msg = msg & varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI.ToString("####,##0.00") & " KUNA. "
        msg &= vbNewLine
        msg &= "UNESITE NOVU VRIJEDNOST AUTOMATSKOG POLOGA U EUR-IMA."

        Dim objForm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_INFO)
        objForm.ShowDialog()

        Dim var_noviPolog As Double = mod_Input_INSERT_DOUBLE(-1, "UNESITE NOVU VRIJEDNOST AUTOMATSKOG POLOGA U EUR-IMA", False)
        ' Cancel, 0 and -1 all leave the old float in place without saving.
        If var_noviPolog = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub
        If var_noviPolog = 0 Or var_noviPolog = -1 Then Exit Sub
        varConfig_RAD_OSNOVNO.varConfig_POLOG_AUTOMATSKI = var_noviPolog
        ' Persists the whole basic-settings object so the new float survives a restart.
        modFile_SaveObject_Serialized(varConfig_RAD_OSNOVNO, app_directory & "\" & str_CONFIG_FILE_NAME_Rad_Osnovno)

    End Sub

End Module
