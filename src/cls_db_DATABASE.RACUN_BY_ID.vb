' Loads one invoice record by its integer key through the stored procedure
' "Pregledi_Get_RACUN_BY_ID" and maps the result into a cls_main_RACUN object. The query runs
' through a cls_db_DATABASE_API built from this class's connection string, with this class's
' DB_timeout. It fills a DataSet whose first table supplies a single header row and whose second
' table is attached to the object as its item table. Each header column passes through a typed
' mod_CONVERT_DATA converter, and a net base amount is derived from three of the totals. The
' object's own recalculation methods then run over the attached data.
Imports System.Data.SqlClient

Partial Public Class cls_db_DATABASE

#Region "***** Pregledi *****"
    ''' <summary>
    ''' Returns Nothing when the first result table has no rows. Otherwise only row 0 is read, so
    ''' any further rows in that table are ignored. The procedure must return at least two result
    ''' sets, because Tables(1) is read whenever a row exists. Any exception is rethrown as a new
    ''' Exception built from the original's message and inner exception.
    ''' </summary>
    Public Function DBase_Pregledi_Get_RACUN_BY_ID(ByVal RacunID As Integer) As cls_main_RACUN
        Try
            Dim DS_custom As cls_db_DATABASE_API
            ' A fresh API wrapper is created on each call. It is disposed just before the return,
            ' after all reads from the DataSet are finished.
            DS_custom = New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)

            Dim DSet As New DataSet
            With DS_custom
                ' Command is cleared and SQL is set before InitializeCommand runs. After that call
                ' Command must exist, because the next step sets its timeout.
                .Command = Nothing
                .SQL = "Pregledi_Get_RACUN_BY_ID"
                .InitializeCommand()
                ' The timeout can only be applied after InitializeCommand has produced the
                ' command, so these two lines cannot be swapped.
                .Command.CommandTimeout = Me.DB_timeout

                ' The key passes through the app-to-DB integer converter and is sent as an Int
                ' parameter named @rz_id_pk with size 12.
                .AddParameter("@rz_id_pk", SqlDbType.Int, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(RacunID))

                ' The result is named "racuni_list", but the rest of the method reads the tables
                ' only by index: 0 for the header and 1 for the items.
                .FillDataSet(DSet, "racuni_list")
            End With
            Dim Racun As cls_main_RACUN = Nothing
            ' The empty branch leaves Racun as Nothing, so callers must check for Nothing rather
            ' than expect an exception for an unknown ID.
            If DSet.Tables(0).Rows.Count = 0 Then
            Else
                Racun = New cls_main_RACUN
                ' Every field is read from row 0 by column name. If a column name is absent from
                ' the procedure's result, the lookup throws, and the Catch below rewraps the
                ' error.
                Racun.Racun_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_id_pk"))
                Racun.Racun_Full_Nr = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_broj_full"))
                Racun.Racun_Broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_broj"))
                Racun.Nadnevak_Vrijeme = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_vrijeme"))
                Racun.Nadnevak_Dan = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_dan"))
                Racun.Djelatnik_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_djelatnik_id_fk"))
                Racun.Djelatnik_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("dj_name"))
                Racun.Djelatnik_OIB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("dj_oib"))
                Racun.Djelatnik_Oznaka = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("dj_oznaka"))
                Racun.Djelatnik_Status = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("dj_status"))
                Racun.Kasa_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_kasa_id_fk"))
                Racun.Kasa_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("ks_name"))
                ' Popust and all other money amounts are read as Double through the DB-to-app
                ' double converter.
                Racun.Popust = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_popust"))
                Racun.Racun_Placanje_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_placanje_id_fk"))
                Racun.Racun_Placanje_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("np_name"))
                Racun.Racun_Placanje_MainCategory_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("np_category_fk"))
                Racun.Racun_Tvrtka_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_tvrtka_id_fk"))
                Racun.Racun_Tvrtka_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_ime"))
                Racun.Racun_Tvrtka_Address_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_adresa"))
                Racun.Racun_Tvrtka_Address_Number = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_adresa_broj"))
                Racun.Racun_Tvrtka_Mjesto_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_mjesto"))
                Racun.Racun_Tvrtka_Mjesto_PostanskiBroj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_mjesto_postanski_broj"))
                Racun.Racun_Tvrtka_MB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_maticni_broj"))
                Racun.Racun_Tvrtka_OIB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_oib"))
                Racun.Racun_Tvrtka_Sifra = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_sifra"))
                Racun.Racun_Tvrtka_Drzava = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_state"))
                Racun.Racun_Tvrtka_Porezni_Broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_porezni_broj"))
                Racun.Racun_Tvrtka_Email = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_email"))
                Racun.Racun_Tvrtka_Kontakt_Osoba = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("tv_kontakt_osoba"))
                Racun.Racun_Narucitelj_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_narucitelj_id_fk"))
                Racun.Racun_Narucitelj_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("na_ime"))
                Racun.Racun_Narucitelj_Adresa = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("na_kucna_adresa"))
                Racun.Racun_Narucitelj_Mjesto = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("na_mjesto"))
                Racun.Racun_Narucitelj_Napomena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("na_biljeska"))
                Racun.Racun_Narucitelj_OIB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("na_oib"))
                Racun.Napomena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_napomena"))
                ' Due date and delivery date use the same date converter as the invoice time and
                ' day above.
                Racun.Nadnevak_Dospijece = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_datum_dospijeca"))
                Racun.Nadnevak_Isporuka = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_nadnevak_isporuke"))
                Racun.Total_Povratna_Naknada = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_tot_pov_naknada"))
                Racun.Total_Bez_Popusta = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_iznos_bez_popusta"))
                Racun.Total_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_pdv"))
                Racun.Total_Ukupno = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_iznos"))
                ' The base amount is the grand total minus VAT minus the return fee. For example,
                ' with Ukupno 125.00, PDV 25.00 and Povratna_Naknada 0.50, the result is 125.00 −
                ' 25.00 − 0.50 = 99.50. No database column is read for this value.
                Racun.Total_Osnovica = Racun.Total_Ukupno - Racun.Total_PDV - Racun.Total_Povratna_Naknada
                ' The subtraction of Doubles can leave binary residue, so the derived base is
                ' passed through mod_public_ROUND_DOUBLE with 2 as the precision argument.
                Racun.Total_Osnovica = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Racun.Total_Osnovica, 2)
                Racun.Racun_Placanje_1_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_pl_1_id_fk"))
                ' The three payment-name columns come from result columns NP_NAZIV_1 to
                ' NP_NAZIV_3, while each ID and amount comes from its own rz_pl_n column.
                Racun.Racun_Placanje_1_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("NP_NAZIV_1"))
                Racun.Racun_Placanje_1_IZNOS = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_pl_1_iznos"))
                Racun.Racun_Placanje_2_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_pl_2_id_fk"))
                Racun.Racun_Placanje_2_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("NP_NAZIV_2"))
                Racun.Racun_Placanje_2_IZNOS = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_pl_2_iznos"))
                Racun.Racun_Placanje_3_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_pl_3_id_fk"))
                Racun.Racun_Placanje_3_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("NP_NAZIV_3"))
                Racun.Racun_Placanje_3_IZNOS = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_pl_3_iznos"))

                ' The fiscal fields follow: text identifiers, send and process timestamps through
                ' the date converter, and flags through the boolean converter.
                Racun.Fisk_uuid = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_uuid"))
                Racun.Fisk_fis_vrijeme_slanja = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_fis_vrijeme_slanja"))
                Racun.Fisk_fis_vrijeme_obrade = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_fis_vrijeme_obrade"))
                Racun.Fisk_fis_jir = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_jir"))
                Racun.Fisk_fis_paragon_broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_paragon_broj"))
                Racun.Fisk_ozn_pos_pros = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_ozn_pos_pros"))
                Racun.Fisk_ozn_nap_uredaja = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_ozn_nap_uredaja"))
                Racun.Fisk_zastitni_kod = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_zastitni_kod"))
                Racun.Fisk_naknadna_dostava = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(DSet.Tables(0).Rows(0).Item("rz_fis_naknadna_dostava"))
                Racun.Fisk_storno_sign = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_storno_sign"))
                ' The source invoice is stored both as an integer ID and as its full number text.
                Racun.Fisk_racun_source_id = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_fis_racun_source_id"))
                Racun.Fisk_racun_source_full_nr = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_racun_source_broj_full"))
                Racun.Fisk_fis_np = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_np"))
                ' A second, parallel group of fiscal fields comes from the rz_fis_nap_ columns. It
                ' has its own amount, its own payment ID, a payment name and category taken from
                ' NP_NAZIV_NAPOJNICA and NP_KATEGORIJA_NAPOJNICA, and its own status flags.
                Racun.Fisk_Nap_uuid = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_nap_uuid"))
                Racun.Fisk_Nap_vrijeme_slanja = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_fis_nap_vrijeme_slanja"))
                Racun.Fisk_Nap_vrijeme_obrade = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(DSet.Tables(0).Rows(0).Item("rz_fis_nap_vrijeme_obrade"))
                Racun.Fisk_Nap_Iznos = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(DSet.Tables(0).Rows(0).Item("rz_fis_nap_iznos"))
                Racun.Fisk_Nap_Placanje_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_fis_nap_pl_id_fk"))
                Racun.Fisk_Nap_Placanje_Name = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("NP_NAZIV_NAPOJNICA"))
                Racun.Fisk_Nap_Placanje_MainCategory_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("NP_KATEGORIJA_NAPOJNICA"))
                Racun.Fisk_Nap_np = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis_nap_np"))
                Racun.Fisk_Nap_Fiskalizirano = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(DSet.Tables(0).Rows(0).Item("rz_fis_nap_fiskalizirano"))
                Racun.Fisk_Nap_NaknadnaDostava = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(DSet.Tables(0).Rows(0).Item("rz_fis_nap_naknadna_dostava"))

                ' Fisk2_ID is read as text, while Fisk_Type, read two lines later, is read as an
                ' integer.
                Racun.Fisk2_ID = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis2_id"))
                Racun.Fisk2_POSREDNIK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis2_posrednik"))
                Racun.Fisk_Type = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(DSet.Tables(0).Rows(0).Item("rz_fis_type"))
                Racun.Fisk2_BROJ_NARUDZBENICE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(DSet.Tables(0).Rows(0).Item("rz_fis2_br_narudzbenice"))
                ' U_Sustavu_PDVa is the last header field. After it, every header field is
                ' assigned before the item table is attached.
                Racun.U_Sustavu_PDVa = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_BOOLEAN(DSet.Tables(0).Rows(0).Item("rz_sustav_pdva"))

                ' The second result table is assigned directly to the object, and its DefaultView
                ' is stored alongside it. Both are assigned before the recalculation calls below
                ' run on the object.
                Racun.StavkeRacunaDTable = DSet.Tables(1)
                Racun.StavkeRacunaDView = Racun.StavkeRacunaDTable.DefaultView
                ' These two recalculation calls run only when a header row was found. They run
                ' after all header fields and the item table are set.
                Racun.Recalculate_REKAPITULACIJA_POREZA()
                Racun.Recalculate_TOTALS_POREZI_BY_POREZI_DTABLE()

                ' The _CHECK call is placed directly after the method it is named after. The two
                ' calls run in the order shown.
                Racun.Recalculate_STAVKE_FOR_FISKALIZACIJA_2()
                Racun.Recalculate_STAVKE_FOR_FISKALIZACIJA_2_CHECK()
            End If

            ' Disposal happens only on this path, after the last read from the DataSet.
            DS_custom.Dispose()
            Return Racun
        Catch ex As Exception
            ' The new exception takes ex.Message and ex.InnerException, but not ex itself. As a
            ' result, the original exception's type and stack trace do not appear on the exception
            ' that callers receive.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class
