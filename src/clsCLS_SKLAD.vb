''' <summary>
''' Turns warehouse movement totals and article card rows into stock and price results, and holds
''' parameters for a receipt query and for a QR code image. cls_sklad_REPORT_Artikal_Info is filled
''' through its RetVal_* fields, and Recalculate_RESULT then derives the current quantity, the last
''' purchase VPC and a weighted average purchase VPC into the res_* fields.
''' cls_sklad_SERVIS_Auto_ZPC walks one article card's period rows in view order and creates a price
''' change row each time the MPC differs from the previous document. It adds one closing row when
''' the last MPC differs from the article's cijena_mpc_1, then copies its rows into the two result
''' tables the caller keeps across calls. The remaining two classes only carry values between
''' callers.
''' </summary>
Public Class cls_sklad_REPORT_Artikal_Info


    ''' <summary>
    ''' Each RetVal_* quantity and amount must be set by the caller before Recalculate_RESULT;
    ''' nothing here loads them.
    ''' </summary>
    Public RetVal_pocstanje_kolicina As Double
    ''' <summary>
    ''' This is a unit price, multiplied by the opening quantity below, while the RetVal_*_uk_*
    ''' fields are already totals.
    ''' </summary>
    Public RetVal_pocstanje_jedinicna_nabava_vpc As Double

    Public RetVal_primke_kolicina As Double
    Public RetVal_primke_uk_nabava_vpc As Double

    Public RetVal_izdatnice_kolicina As Double
    Public RetVal_izdatnice_uk_nabava_vpc As Double

    Public RetVal_inventure_kolicina As Double
    Public RetVal_inventure_uk_nabava_vpc As Double

    Public RetVal_racuni_kolicina As Double


    ''' <summary>
    ''' Must not be Nothing when Recalculate_RESULT runs, because its Rows.Count is read. The row
    ''' order decides which ps_ar_cijena_vpc counts as the last price.
    ''' </summary>
    Public RetVal_PrimkeStavke_DTable As DataTable


    ''' <summary>
    ''' Recalculate_RESULT does not read the article or the two dates; they only travel with the
    ''' result.
    ''' </summary>
    Public res_Artikal_Obj As New cls_osn_ARTIKAL_Item
    Public res_Date_Start As DateTime
    Public res_Date_End As DateTime



    ''' <summary>
    ''' These outputs start at 0 and are overwritten only by Recalculate_RESULT.
    ''' </summary>
    Public res_Prosjecna_Nabavna_VPC As Double = 0
    Public res_Zadnja_Nabavna_VPC As Double = 0
    Public res_Stanje_Skladista_KOLICINA As Double = 0

    Public Sub Recalculate_RESULT()

        ' Opening, primke and inventure quantities add, and izdatnice and racuni subtract; for
        ' example 10 + 5 + 0 - 3 - 2 gives 10.
        res_Stanje_Skladista_KOLICINA = RetVal_pocstanje_kolicina + RetVal_primke_kolicina + RetVal_inventure_kolicina - RetVal_izdatnice_kolicina - RetVal_racuni_kolicina
        ' This value is the fallback when the receipt table has no rows.
        res_Zadnja_Nabavna_VPC = RetVal_pocstanje_jedinicna_nabava_vpc

        ' The last row overrides the opening unit price, so any row count above zero makes the
        ' newest receipt line the last price.
        If RetVal_PrimkeStavke_DTable.Rows.Count <> 0 Then res_Zadnja_Nabavna_VPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RetVal_PrimkeStavke_DTable.Rows(RetVal_PrimkeStavke_DTable.Rows.Count - 1)("ps_ar_cijena_vpc"))


        ' The weighted average is (opening value + receipt total) / (opening qty + receipt qty),
        ' rounding each part to 2 decimals. For example, 10 at 2.00 gives 20.00; with receipts of
        ' 5 pieces totalling 12.50 that is 32.50 / 15 = 2.17.
        Dim var_Temp_1 As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(RetVal_pocstanje_kolicina * RetVal_pocstanje_jedinicna_nabava_vpc, 2)
        Dim var_Temp_2 As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(RetVal_pocstanje_kolicina + RetVal_primke_kolicina, 2)
        Dim var_Temp_3 As Double = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_Temp_1 + RetVal_primke_uk_nabava_vpc, 2)

        ' A zero quantity sum skips the division, so the field keeps whatever value it already
        ' held from an earlier call.
        If var_Temp_2 <> 0 Then
            res_Prosjecna_Nabavna_VPC = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(var_Temp_3 / var_Temp_2, 2)
        End If

        ' An average of exactly 0 falls back to the last purchase VPC, for example when all prices
        ' involved are zero.
        If res_Prosjecna_Nabavna_VPC = 0 Then res_Prosjecna_Nabavna_VPC = res_Zadnja_Nabavna_VPC

    End Sub


End Class
''' <summary>
''' Collects automatic price change rows per article over repeated calls. Result_DTable_FULL and
''' Result_DTable_AUTO_ZPC must be created by the caller, with columns matching the rows built here,
''' before the first Insert_KarticaArtikla_Into_AutoZPC_Result.
''' </summary>
Public Class cls_sklad_SERVIS_Auto_ZPC

    Public Neuskladeni_Artikli_DTable As DataTable

    ''' <summary>
    ''' Receives every row built by each call, including the negative quantity rows.
    ''' </summary>
    Public Result_DTable_FULL As DataTable
    Public Result_DView_FULL As DataView

    ''' <summary>
    ''' Receives only rows whose add_DESCRIPTION equals str_KREIRANJE_ZPC.
    ''' </summary>
    Public Result_DTable_AUTO_ZPC As DataTable


    ''' <summary>
    ''' Processes one article card: either one row flagged with str_NEG_KOLICINA, or zero or more
    ''' price change rows. An empty period view adds nothing.
    ''' </summary>
    Public Sub Insert_KarticaArtikla_Into_AutoZPC_Result(ByVal inObj As BluePOSM.cls_sklad_REPORT_Kartica_Artikla)


        Dim tmp_REC As DataRow

        Dim pom_LAST_DATA_DATE As DateTime = New DateTime
        Dim pom_CURR_DATA_DATE As DateTime = New DateTime

        Dim pom_NEW_DATA_DATE As DateTime

        ' A value of -1 marks that no previous document has been read yet, so the first row only
        ' seeds the last price, quantity and date.
        Dim pom_LAST_ARTICLE_PRICE_MPC As Double = -1
        Dim pom_NEW_ARTICLE_PRICE_MPC As Double

        Dim pom_LAST_ARTICLE_PRICE_VPC As Double = -1
        Dim pom_NEW_ARTICLE_PRICE_VPC As Double

        Dim pom_LAST_ARTICLE_COUNT_KOM As Double
        Dim pom_NEW_ARTICLE_COUNT_KOM As Double

        Dim pom_Zaduzenje_vpc As Double
        Dim pom_Zaduzenje_pdv As Double
        Dim pom_Zaduzenje_mpc As Double

        ' AUTO FINDER - START ================================================================================ 

        Dim pom_NEG_VALUE_IN_RES As Boolean = False
        ' This pre-scan stops at the first negative Kolicina_Stanje. One negative row anywhere
        ' replaces all price change rows with a single flagged row.
        For Each rowView_TEST As DataRowView In inObj.tbl_DView_Result_PERIOD

            pom_NEW_ARTICLE_COUNT_KOM = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowView_TEST("Kolicina_Stanje"))
            If pom_NEW_ARTICLE_COUNT_KOM < 0 Then
                pom_NEG_VALUE_IN_RES = True
                Exit For
            End If
        Next


        ' AUTO FINDER - END ================================================================================ 

        Dim RetVal_DTable As DataTable = mod_DATATABLE_GET_EMPTY.mod_datatables_empty_Get_ZPC_AUTO()


        Dim pom_Dokument_Type As Integer


        ' Counts processed rows so the last row of the view can be recognised for the closing
        ' comparison.
        Dim pom_count As Integer = 0 'counter


        If pom_NEG_VALUE_IN_RES = False Then
            ' UREDNE VRIJEDNOSTI


            For Each rowView As DataRowView In inObj.tbl_DView_Result_PERIOD

                pom_Dokument_Type = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(rowView("Dokument_Type_ID"))

                pom_CURR_DATA_DATE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(rowView("Dokument_Datum"))
                pom_NEW_ARTICLE_PRICE_MPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowView("Cijena_MPC"))
                pom_NEW_ARTICLE_COUNT_KOM = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowView("Kolicina_Stanje"))

                ' The VPC is derived from the document's MPC using the article's current
                ' pdv_postotak and povratna_naknada, not a stored VPC.
                pom_NEW_ARTICLE_PRICE_VPC = mod_KALKULACIJA_CIJENA.mod_kalkulacija_cijena_Get_VPC_From_MPC(pom_NEW_ARTICLE_PRICE_MPC, inObj.res_Artikal_Obj.pdv_postotak, inObj.res_Artikal_Obj.povratna_naknada)

                If pom_NEW_ARTICLE_PRICE_VPC < 0 Then pom_NEW_ARTICLE_PRICE_VPC = 0

                ' Only the very first row takes the Else branch; every later row compares against
                ' the values carried from the row before.
                If pom_LAST_ARTICLE_PRICE_MPC <> -1 Then

                    If pom_NEW_ARTICLE_PRICE_MPC <> pom_LAST_ARTICLE_PRICE_MPC Then

                        ' Provjeri da li je znak za = nemoj kreirati ZPC 
                        '      inventura =1,   primka = 2 ,  racun= 3,  izdatnica = 4,  ZPC = 5,  
                        If pom_Dokument_Type <> 5 Then

                            ' The change date comes from mod_public_Get_Nadnevak_For_ZPC, based on
                            ' the previous and current document dates.
                            pom_NEW_DATA_DATE = mod_PUBLIC_FUNCTIONS.mod_public_Get_Nadnevak_For_ZPC(pom_LAST_DATA_DATE, pom_CURR_DATA_DATE)

                            ' The previous stock is revalued at the price difference. For example,
                            ' 4 pieces with VPC 8.00 to 10.00 gives 8.00, MPC 10.00 to 12.50 gives
                            ' 10.00, and the pdv part is 10.00 - 8.00 = 2.00.
                            pom_Zaduzenje_vpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_LAST_ARTICLE_COUNT_KOM * (pom_NEW_ARTICLE_PRICE_VPC - pom_LAST_ARTICLE_PRICE_VPC), 2)
                            pom_Zaduzenje_mpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_LAST_ARTICLE_COUNT_KOM * (pom_NEW_ARTICLE_PRICE_MPC - pom_LAST_ARTICLE_PRICE_MPC), 2)
                            pom_Zaduzenje_pdv = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_mpc - pom_Zaduzenje_vpc, 2)

                            tmp_REC = RetVal_DTable.NewRow
                            tmp_REC("pcz_nadnevak") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(pom_NEW_DATA_DATE)
                            tmp_REC("pcs_id_pk") = DBNull.Value
                            tmp_REC("pcs_pcz_id_fk") = DBNull.Value
                            tmp_REC("pcs_ar_id_fk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.id)

                            ' Old and new pdv id, name and percentage are both taken from the
                            ' article's current data, so each row records the same VAT on both
                            ' sides.
                            tmp_REC("pcs_ar_old_price_vpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_LAST_ARTICLE_PRICE_VPC, 2)
                            tmp_REC("pcs_ar_old_pdv_id") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.pdv_id)
                            tmp_REC("pcs_ar_old_price_mpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_LAST_ARTICLE_PRICE_MPC, 2)

                            tmp_REC("pcs_ar_new_price_vpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_PRICE_VPC, 2)
                            tmp_REC("pcs_ar_new_pdv_id") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.pdv_id)
                            tmp_REC("pcs_ar_new_price_mpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_PRICE_MPC, 2)

                            ' Quantity keeps 3 decimals while money amounts keep 2.
                            tmp_REC("pcs_ar_kolicina_skladiste") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_LAST_ARTICLE_COUNT_KOM, 3)
                            tmp_REC("pcs_ar_zaduzenje_vpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_vpc, 2)
                            tmp_REC("pcs_ar_zaduzenje_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_pdv, 2)
                            tmp_REC("pcs_ar_zaduzenje_mpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_mpc, 2)

                            tmp_REC("gpdv_old_name") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.pdv_naziv)
                            tmp_REC("gpdv_old_postotak") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.res_Artikal_Obj.pdv_postotak, 2)

                            tmp_REC("gpdv_new_name") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.pdv_naziv)
                            tmp_REC("gpdv_new_postotak") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.res_Artikal_Obj.pdv_postotak, 2)

                            tmp_REC("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.naziv)

                            tmp_REC("add_DESCRIPTION") = mod_LANGUAGE.str_KREIRANJE_ZPC

                            RetVal_DTable.Rows.Add(tmp_REC)

                        End If

                    End If

                    ' The carried state advances on every row after the first, including type 5
                    ' rows and rows with an unchanged price. A type 5 row therefore moves the
                    ' baseline without producing a row of its own.
                    pom_LAST_ARTICLE_COUNT_KOM = pom_NEW_ARTICLE_COUNT_KOM
                    pom_LAST_ARTICLE_PRICE_MPC = pom_NEW_ARTICLE_PRICE_MPC
                    pom_LAST_ARTICLE_PRICE_VPC = pom_NEW_ARTICLE_PRICE_VPC

                    pom_LAST_DATA_DATE = pom_CURR_DATA_DATE

                Else

                    ' prvi dokumenti 
                    pom_LAST_ARTICLE_COUNT_KOM = pom_NEW_ARTICLE_COUNT_KOM
                    pom_LAST_ARTICLE_PRICE_MPC = pom_NEW_ARTICLE_PRICE_MPC
                    pom_LAST_ARTICLE_PRICE_VPC = pom_NEW_ARTICLE_PRICE_VPC

                    pom_LAST_DATA_DATE = pom_CURR_DATA_DATE
                End If


                ' Na kraju treba kreirati promjene :    - ako su zadnje ZP različita od cijene u artiklu tada još treba promjenu napraviti
                If pom_count = inObj.tbl_DView_Result_PERIOD.Count - 1 Then

                    ' After the last row, the card's final MPC is compared with the article's
                    ' cijena_mpc_1, and any difference adds one closing change.
                    If inObj.res_Artikal_Obj.cijena_mpc_1 <> pom_NEW_ARTICLE_PRICE_MPC Then

                        ' A date still at the DateTime default (year 1) is replaced by the current
                        ' time. Otherwise the closing change is dated 10 minutes after the last
                        ' document.
                        If pom_CURR_DATA_DATE.Year = 1 Then
                            pom_NEW_DATA_DATE = Now()
                        Else
                            pom_NEW_DATA_DATE = (pom_CURR_DATA_DATE.AddMinutes(10))
                        End If


                        ' Uses the last row's quantity, and the article's own cijena_vpc rather
                        ' than a VPC recomputed from cijena_mpc_1.
                        pom_Zaduzenje_vpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_COUNT_KOM * (inObj.res_Artikal_Obj.cijena_vpc - pom_NEW_ARTICLE_PRICE_VPC), 2)
                        pom_Zaduzenje_mpc = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_COUNT_KOM * (inObj.res_Artikal_Obj.cijena_mpc_1 - pom_NEW_ARTICLE_PRICE_MPC), 2)
                        pom_Zaduzenje_pdv = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_mpc - pom_Zaduzenje_vpc, 2)

                        tmp_REC = RetVal_DTable.NewRow
                        tmp_REC("pcz_nadnevak") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(pom_NEW_DATA_DATE)
                        tmp_REC("pcs_id_pk") = DBNull.Value
                        tmp_REC("pcs_pcz_id_fk") = DBNull.Value

                        tmp_REC("pcs_ar_id_fk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.id)

                        ' For the closing row, the old prices are the last document's prices and
                        ' the new prices are the article's stored prices.
                        tmp_REC("pcs_ar_old_price_vpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_PRICE_VPC, 2)
                        tmp_REC("pcs_ar_old_pdv_id") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.pdv_id)
                        tmp_REC("pcs_ar_old_price_mpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_PRICE_MPC, 2)

                        tmp_REC("pcs_ar_new_price_vpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.res_Artikal_Obj.cijena_vpc, 2)
                        tmp_REC("pcs_ar_new_pdv_id") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.pdv_id)
                        tmp_REC("pcs_ar_new_price_mpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.res_Artikal_Obj.cijena_mpc_1, 2)

                        tmp_REC("pcs_ar_kolicina_skladiste") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_NEW_ARTICLE_COUNT_KOM, 3)

                        tmp_REC("pcs_ar_zaduzenje_vpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_vpc, 2)
                        tmp_REC("pcs_ar_zaduzenje_pdv") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_pdv, 2)
                        tmp_REC("pcs_ar_zaduzenje_mpc") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pom_Zaduzenje_mpc, 2)

                        tmp_REC("gpdv_old_name") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.pdv_naziv)
                        tmp_REC("gpdv_old_postotak") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.res_Artikal_Obj.pdv_postotak, 2)

                        tmp_REC("gpdv_new_name") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.pdv_naziv)
                        tmp_REC("gpdv_new_postotak") = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(inObj.res_Artikal_Obj.pdv_postotak, 2)

                        tmp_REC("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.naziv)

                        tmp_REC("add_DESCRIPTION") = mod_LANGUAGE.str_KREIRANJE_ZPC

                        RetVal_DTable.Rows.Add(tmp_REC)

                    End If

                End If

                pom_count = pom_count + 1

            Next
        Else
            ' metoda insert info that result is negative 
            tmp_REC = RetVal_DTable.NewRow()

            ' In this branch the period loop never ran, so pom_CURR_DATA_DATE is still the
            ' DateTime default.
            tmp_REC("pcz_nadnevak") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(pom_CURR_DATA_DATE)
            tmp_REC("pcs_id_pk") = DBNull.Value


            tmp_REC("pcs_pcz_id_fk") = DBNull.Value

            tmp_REC("pcs_ar_id_fk") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inObj.res_Artikal_Obj.id)

            tmp_REC("pcs_ar_old_price_vpc") = DBNull.Value
            tmp_REC("pcs_ar_old_pdv_id") = DBNull.Value
            tmp_REC("pcs_ar_old_price_mpc") = DBNull.Value

            tmp_REC("pcs_ar_new_price_vpc") = DBNull.Value
            tmp_REC("pcs_ar_new_pdv_id") = DBNull.Value
            tmp_REC("pcs_ar_new_price_mpc") = DBNull.Value

            tmp_REC("pcs_ar_kolicina_skladiste") = DBNull.Value

            tmp_REC("pcs_ar_zaduzenje_vpc") = DBNull.Value
            tmp_REC("pcs_ar_zaduzenje_pdv") = DBNull.Value
            tmp_REC("pcs_ar_zaduzenje_mpc") = DBNull.Value

            tmp_REC("gpdv_old_name") = DBNull.Value
            tmp_REC("gpdv_old_postotak") = DBNull.Value

            tmp_REC("gpdv_new_name") = DBNull.Value
            tmp_REC("gpdv_new_postotak") = DBNull.Value

            tmp_REC("ar_naziv") = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inObj.res_Artikal_Obj.naziv)

            ' Only the article id, name and this description are filled; every price, quantity and
            ' VAT column is DBNull.
            tmp_REC("add_DESCRIPTION") = mod_LANGUAGE.str_NEG_KOLICINA

            RetVal_DTable.Rows.Add(tmp_REC)

        End If


        ' MERGE DATATABLES

        For Each RowArtikal As DataRow In RetVal_DTable.Rows

            ' fill For NEW part
            If mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(RowArtikal("add_DESCRIPTION")) = mod_LANGUAGE.str_KREIRANJE_ZPC Then
                ' Rows are selected by comparing add_DESCRIPTION text with str_KREIRANJE_ZPC, so
                ' negative quantity rows never reach this table.
                Result_DTable_AUTO_ZPC.ImportRow(RowArtikal)
            End If

        Next

        ' fill for FULL PART 
        For Each RowArtikal As DataRow In RetVal_DTable.Rows
            ' ImportRow copies each row, so both result tables hold their own copies of the same
            ' data.
            Result_DTable_FULL.ImportRow(RowArtikal)
        Next

    End Sub
End Class
''' <summary>
''' Carries filter values for a receipt query; Dobavljac_ID starts at -1, and Dobavljac_Name and
''' Broj start empty.
''' </summary>
Public Class cls_sklad_PRIMKA_Query

    Public DateStart As DateTime
    Public DateEnd As DateTime
    Public Is_All As Boolean
    Public Dobavljac_ID As Integer = -1
    Public Dobavljac_Name As String = ""
    Public Broj As String = ""

End Class
''' <summary>
''' Holds the input text, size, colours and enum options for a QR code, together with the resulting
''' image, in one object.
''' </summary>
Public Class cls_rest_QRCODE_RACUN


    Public var_value As String  ' public text QrCode 
    Public var_size As Integer
    Public var_Color_Fore As System.Drawing.Color
    Public var_Color_Back As System.Drawing.Color
    Public var_Enum_Correction_Level As mod_QRCODE.Enum_QrCode_CORRECTION_LEVEL
    Public var_Enum_QuietZoneModules As mod_QRCODE.Enum_QrCode_QIUET_ZONE_MODULES
    Public var_Enum_ImageFormat As mod_QRCODE.Enum_QrCode_IMAGE_FORMAT
    ''' <summary>
    ''' Holds the image produced from the other fields; it stays Nothing until something assigns it.
    ''' </summary>
    Public var_image As Image


End Class
