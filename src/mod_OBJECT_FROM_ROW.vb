' Turns one database result row, either a plain DataRow or an Infragistics UltraGridRow bound to
' the same columns, into an article object or a card-payment transaction result object. Each
' column is read by its name and passed through the mod_CONVERT_DATA helper for the target field's
' type, so conversion rules live in that module and not here. The two article builders share one
' column list and one post-processing rule, and the two transaction builders share another, so a
' field added to one source variant must be added to its twin. The article builders return Nothing
' on any exception, while the transaction builders let exceptions reach the caller.
Imports Infragistics.Win.UltraWinGrid

Public Module mod_OBJECT_FROM_ROW

    ''' <summary>
    ''' Builds an article from a DataRow whose table holds the article's own ar_ columns plus lookup
    ''' columns from other tables (syak_name, the gpdv_ columns and ga_name), so the query feeding
    ''' it must supply all of them. Any exception while reading or converting, such as a column
    ''' missing from the row's table, is caught, and Nothing is returned instead of a partly filled
    ''' object, so callers must test the result for Nothing.
    ''' </summary>
    Public Function mod_objects_from_row_Get_ARTIKAL_From_DataRow(inRow As DataRow) As cls_osn_ARTIKAL_Item
        Try
            Dim NewArtikal As New cls_osn_ARTIKAL_Item
            NewArtikal.id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_id_pk"))
            NewArtikal.sifra = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("ar_sifra"))
            NewArtikal.sifra_KPD = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("ar_kpd_sifra"))
            NewArtikal.barcode = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("ar_barcode"))
            NewArtikal.naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("ar_naziv"))
            NewArtikal.jmj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("ar_jmj"))
            ' The category id comes from the article's foreign key, but the category name comes
            ' from the joined syak_name column, so both are only consistent when the row was
            ' produced by a join on that key.
            NewArtikal.Kategorija_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_kat_id_fk"))
            NewArtikal.Kategorija_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("syak_name"))
            ' The tax fields are read in a set: the id from the article's foreign key, then name,
            ' percentage as DOUBLE and type as INTEGER from the joined gpdv_ columns.
            NewArtikal.pdv_id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_pdv_fk"))
            NewArtikal.pdv_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("gpdv_name"))
            NewArtikal.pdv_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("gpdv_postotak"))
            NewArtikal.pdv_type = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("gpdv_type"))
            NewArtikal.cijena_vpc = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_cijena_vpc"))
            NewArtikal.cijena_mpc_1 = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_cijena_mpc_1"))
            NewArtikal.cijena_mpc_2 = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_cijena_mpc_2"))
            NewArtikal.cijena_mpc_3 = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_cijena_mpc_3"))
            ' The minimum stock quantity is read as DOUBLE rather than INTEGER, so fractional
            ' quantities pass through unchanged.
            NewArtikal.min_kol_skladiste = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_min_kol"))
            NewArtikal.grupa_id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_grupa_fk"))
            NewArtikal.grupa_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inRow("ga_name"))
            NewArtikal.povratna_naknada = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inRow("ar_povratna_naknada"))
            ' The active flag goes through the BOOLEAN helper, so whatever the column stores is
            ' interpreted by that helper.
            NewArtikal.active = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(inRow("ar_is_active"))
            NewArtikal.index_color = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_color_index"))
            NewArtikal.index_size = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_size_index"))
            NewArtikal.kalo = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_kalo"))

            ' A converted second retail price of exactly 0 is stored as -1, so code reading
            ' cijena_mpc_2 sees -1 and never 0 from this builder; for example 0 becomes -1 while
            ' 12.5 stays 12.5. cijena_vpc and cijena_mpc_1 get no such replacement and keep a
            ' zero.
            If NewArtikal.cijena_mpc_2 = 0 Then
                NewArtikal.cijena_mpc_2 = -1
            End If

            ' The third retail price follows the same rule as the second: 0 becomes -1, any other
            ' value is kept.
            If NewArtikal.cijena_mpc_3 = 0 Then
                NewArtikal.cijena_mpc_3 = -1
            End If

            Return NewArtikal
        Catch ex As Exception
            ' Reached on any exception above; the object under construction is discarded.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same mapping as the DataRow builder, but each value is read through Cells(key).Value of a
    ''' grid row, so the grid must expose every listed column key, hidden or not. The column list,
    ''' the converter chosen for each field and the 0 to -1 price rule must stay identical to the
    ''' DataRow version, or the same article would load differently depending on its source.
    ''' </summary>
    Public Function mod_objects_from_row_Get_ARTIKAL_From_UltraGridRow(inGridRow As UltraGridRow) As cls_osn_ARTIKAL_Item
        Try
            Dim NewArtikal As New cls_osn_ARTIKAL_Item
            NewArtikal.id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_id_pk").Value)
            NewArtikal.sifra = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("ar_sifra").Value)
            NewArtikal.sifra_KPD = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("ar_kpd_sifra").Value)
            NewArtikal.barcode = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("ar_barcode").Value)
            NewArtikal.naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("ar_naziv").Value)
            NewArtikal.jmj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("ar_jmj").Value)
            NewArtikal.Kategorija_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_kat_id_fk").Value)
            NewArtikal.Kategorija_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("syak_name").Value)
            NewArtikal.pdv_id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_pdv_fk").Value)
            NewArtikal.pdv_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("gpdv_name").Value)
            NewArtikal.pdv_postotak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("gpdv_postotak").Value)
            NewArtikal.pdv_type = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("gpdv_type").Value)
            NewArtikal.cijena_vpc = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("ar_cijena_vpc").Value)
            NewArtikal.cijena_mpc_1 = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("ar_cijena_mpc_1").Value)
            NewArtikal.cijena_mpc_2 = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("ar_cijena_mpc_2").Value)
            NewArtikal.cijena_mpc_3 = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("ar_cijena_mpc_3").Value)
            NewArtikal.min_kol_skladiste = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("ar_min_kol").Value)
            NewArtikal.grupa_id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_grupa_fk").Value)
            NewArtikal.grupa_naziv = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(inGridRow.Cells("ga_name").Value)
            NewArtikal.povratna_naknada = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(inGridRow.Cells("ar_povratna_naknada").Value)
            NewArtikal.active = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(inGridRow.Cells("ar_is_active").Value)
            NewArtikal.index_color = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_color_index").Value)
            NewArtikal.index_size = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_size_index").Value)
            NewArtikal.kalo = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(inGridRow.Cells("ar_kalo").Value)

            ' Mirrors the DataRow builder: a zero second retail price becomes -1.
            If NewArtikal.cijena_mpc_2 = 0 Then
                NewArtikal.cijena_mpc_2 = -1
            End If

            ' Mirrors the DataRow builder: a zero third retail price becomes -1.
            If NewArtikal.cijena_mpc_3 = 0 Then
                NewArtikal.cijena_mpc_3 = -1
            End If

            Return NewArtikal
        Catch ex As Exception
            ' As in the DataRow builder, any failure yields Nothing rather than an exception.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a payment transaction result from a grid row using the m2pay_ column keys. There is
    ''' no Try block here, so a missing cell key or a failing conversion propagates to the caller,
    ''' unlike the article builders, which return Nothing.
    ''' </summary>
    Public Function mod_objects_from_row_Get_M2PAY_TRANSACTION_RESULT_From_UltraGridRow(SelBillRow As UltraGridRow) As cls_M2PAY_TRANSACTION_RESULT
        Dim NewTransaction As New cls_M2PAY_TRANSACTION_RESULT

        ' The two key fields come first: the foreign key and the transaction row's own primary
        ' key, both as INTEGER.
        NewTransaction.m2pay_rz_id_fk = mod_convert_data_DB_To_APP_Get_INTEGER(SelBillRow.Cells("m2pay_rz_id_fk").Value)
        NewTransaction.m2pay_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(SelBillRow.Cells("m2pay_id_pk").Value)
        ' The transaction and result identifiers are kept as text, not numbers, so their stored
        ' format is preserved exactly.
        NewTransaction.Var_transactionResultId = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_transactionResultId").Value)
        NewTransaction.Var_RESULT_transactionID = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_RESULT_transactionID").Value)
        NewTransaction.Var_RESULT_FinStatus = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_RESULT_FinStatus").Value)
        NewTransaction.Var_PRINT_merchantName = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_merchantName").Value)
        NewTransaction.Var_PRINT_merchantAddress = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_merchantAddress").Value)
        ' This is the only field here converted with the DATE helper; every other PRINT field is
        ' text or DOUBLE.
        NewTransaction.Var_PRINT_Time = mod_convert_data_DB_To_APP_Get_DATE(SelBillRow.Cells("m2pay_Var_PRINT_Time").Value)
        NewTransaction.Var_PRINT_STATUS = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_STATUS").Value)
        NewTransaction.Var_PRINT_Transaction_Type = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_Transaction_Type").Value)
        ' The amount, tip and total are each read as DOUBLE from their own columns; the code does
        ' not compute or check the total from the other two.
        NewTransaction.Var_PRINT_Iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(SelBillRow.Cells("m2pay_Var_PRINT_Iznos").Value)
        NewTransaction.Var_PRINT_Tip = mod_convert_data_DB_To_APP_Get_DOUBLE(SelBillRow.Cells("m2pay_Var_PRINT_Tip").Value)
        NewTransaction.Var_PRINT_Ukupno = mod_convert_data_DB_To_APP_Get_DOUBLE(SelBillRow.Cells("m2pay_Var_PRINT_Ukupno").Value)
        NewTransaction.Var_PRINT_ID_Terminala = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_ID_Terminala").Value)
        NewTransaction.Var_PRINT_ID_Trgovca = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_ID_Trgovca").Value)
        NewTransaction.Var_PRINT_ID_KARTICA_Name = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_ID_KARTICA_Name").Value)
        NewTransaction.Var_PRINT_ID_KARTICA_ID = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_ID_KARTICA_ID").Value)
        NewTransaction.Var_PRINT_Nacin_Unosa = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_Nacin_Unosa").Value)
        NewTransaction.Var_PRINT_Provjere = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_Provjere").Value)
        NewTransaction.Var_PRINT_Vrsta_Kartice = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_Vrsta_Kartice").Value)
        NewTransaction.Var_PRINT_Broj_Odobrenja = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_Broj_Odobrenja").Value)
        ' Both GUID fields, including the one tied to the reversed sale, are read as plain text.
        NewTransaction.Var_PRINT_GUID = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_GUID").Value)
        NewTransaction.Var_PRINT_GUID_STORNO_PRODAJE = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_GUID_STORNO_PRODAJE").Value)
        ' The remaining receipt fields from RRN through ARC are copied as text exactly as stored,
        ' with no parsing.
        NewTransaction.Var_PRINT_RRN = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_RRN").Value)
        NewTransaction.Var_PRINT_AID = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_AID").Value)
        NewTransaction.Var_PRINT_TVR = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_TVR").Value)
        NewTransaction.Var_PRINT_IAD = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_IAD").Value)
        NewTransaction.Var_PRINT_TSI = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_TSI").Value)
        NewTransaction.Var_PRINT_ARC = mod_convert_data_DB_To_APP_Get_TEXT(SelBillRow.Cells("m2pay_Var_PRINT_ARC").Value)

        ' The object is returned only after every assignment succeeded, since any failure above
        ' leaves the function through an exception.
        Return NewTransaction
    End Function

    ''' <summary>
    ''' DataRow twin of the grid-row transaction builder, reading the same m2pay_ column names
    ''' through the row indexer. As in that version there is no exception handling, so a column
    ''' absent from the row's table throws to the caller.
    ''' </summary>
    Public Function mod_objects_from_row_Get_M2PAY_TRANSACTION_RESULT_From_DataRow(SelRow As DataRow) As cls_M2PAY_TRANSACTION_RESULT
        Dim NewTransaction As New cls_M2PAY_TRANSACTION_RESULT

        NewTransaction.m2pay_rz_id_fk = mod_convert_data_DB_To_APP_Get_INTEGER(SelRow("m2pay_rz_id_fk"))
        NewTransaction.m2pay_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(SelRow("m2pay_id_pk"))
        NewTransaction.Var_transactionResultId = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_transactionResultId"))
        NewTransaction.Var_RESULT_transactionID = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_RESULT_transactionID"))
        NewTransaction.Var_RESULT_FinStatus = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_RESULT_FinStatus"))
        NewTransaction.Var_PRINT_merchantName = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_merchantName"))
        NewTransaction.Var_PRINT_merchantAddress = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_merchantAddress"))
        ' The print time is read with the DATE helper, matching the grid-row version.
        NewTransaction.Var_PRINT_Time = mod_convert_data_DB_To_APP_Get_DATE(SelRow("m2pay_Var_PRINT_Time"))
        NewTransaction.Var_PRINT_STATUS = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_STATUS"))
        NewTransaction.Var_PRINT_Transaction_Type = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_Transaction_Type"))
        ' Amount, tip and total are read as DOUBLE, the same as in the grid-row version.
        NewTransaction.Var_PRINT_Iznos = mod_convert_data_DB_To_APP_Get_DOUBLE(SelRow("m2pay_Var_PRINT_Iznos"))
        NewTransaction.Var_PRINT_Tip = mod_convert_data_DB_To_APP_Get_DOUBLE(SelRow("m2pay_Var_PRINT_Tip"))
        NewTransaction.Var_PRINT_Ukupno = mod_convert_data_DB_To_APP_Get_DOUBLE(SelRow("m2pay_Var_PRINT_Ukupno"))
        NewTransaction.Var_PRINT_ID_Terminala = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_ID_Terminala"))
        NewTransaction.Var_PRINT_ID_Trgovca = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_ID_Trgovca"))
        NewTransaction.Var_PRINT_ID_KARTICA_Name = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_ID_KARTICA_Name"))
        NewTransaction.Var_PRINT_ID_KARTICA_ID = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_ID_KARTICA_ID"))
        NewTransaction.Var_PRINT_Nacin_Unosa = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_Nacin_Unosa"))
        NewTransaction.Var_PRINT_Provjere = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_Provjere"))
        NewTransaction.Var_PRINT_Vrsta_Kartice = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_Vrsta_Kartice"))
        NewTransaction.Var_PRINT_Broj_Odobrenja = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_Broj_Odobrenja"))
        NewTransaction.Var_PRINT_GUID = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_GUID"))
        NewTransaction.Var_PRINT_GUID_STORNO_PRODAJE = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_GUID_STORNO_PRODAJE"))
        NewTransaction.Var_PRINT_RRN = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_RRN"))
        NewTransaction.Var_PRINT_AID = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_AID"))
        NewTransaction.Var_PRINT_TVR = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_TVR"))
        NewTransaction.Var_PRINT_IAD = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_IAD"))
        NewTransaction.Var_PRINT_TSI = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_TSI"))
        NewTransaction.Var_PRINT_ARC = mod_convert_data_DB_To_APP_Get_TEXT(SelRow("m2pay_Var_PRINT_ARC"))

        ' The returned object holds the same set of fields as one built from a grid row over the
        ' same data.
        Return NewTransaction
    End Function


End Module
