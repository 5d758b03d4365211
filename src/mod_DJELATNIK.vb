''' <summary>
''' Keeps the working lookup tables that the cashier screens search in memory, and launches the
''' modal dialogs behind the employee tool options. modDjelatnik_INIT_ALL_WORKING_TABLES fills the
''' module-level tables from one DataSet. It has to run before any lookup function here, because
''' every lookup scans those tables row by row and returns the first match. The option launchers
''' mostly follow one path: check a permission flag, fetch data through var_DatabaseObject, hand it
''' to a form with SetData, call ShowDialog, and on failure log the exception text under a numeric
''' code with mod_log_ErrorFileWrite. mod_StartOpt_StartOption_ARTIKLI also replaces
''' var_DTable_ARTIKLI after its dialog closes, so later article lookups see the reloaded rows.
''' </summary>
Module mod_DJELATNIK
    'tables for programming needs
    Public var_DTable_ARTIKLI As DataTable
    ''' <summary>
    ''' Employee rows, from position 1 of the startup DataSet; searched by dj_sifra and dj_barcode.
    ''' </summary>
    Public var_DTable_DJELATNICI As DataTable
    ''' <summary>
    ''' Payment-method rows, from position 2; searched by np_category_fk and, for the "other"
    ''' method, also by np_name.
    ''' </summary>
    Public var_DTable_NACINI_PLACANJA As DataTable
    ''' <summary>
    ''' Administrator rows, from position 3; a login value matches either adm_password or adm_rf_id.
    ''' </summary>
    Public var_DTable_ADMINISTRATORS As DataTable
    ''' <summary>
    ''' Touch-screen groups object, rebuilt on every call to modDjelatnik_INIT_ALL_WORKING_TABLES
    ''' from the filtered group table, the table at position 5, the article table and the top list.
    ''' </summary>
    Public var_TouchArtikliObj As cls_osn_GRUPA_TOUCH_SCREEN_List
    ''' <summary>
    ''' Top-selling articles table; Nothing whenever the top-articles touch group is switched off in
    ''' configuration.
    ''' </summary>
    Public var_DTable_TOP_LISTA_ARTIKALA As DataTable
    ''' <summary>
    ''' System payment rows, from position 6; maps sypl_id_pk to a long and a short name.
    ''' </summary>
    Public var_DTable_PLACANJA_SYS As DataTable


    Public var_DTable_PDV_GRUPE As DataTable
    ''' <summary>
    ''' Secondary article barcodes, from position 7; each row links arbk_ar_barcode to an article
    ''' through arbk_ar_id_fk.
    ''' </summary>
    Public var_DTable_ARTIKLI_BAR_KODOVI As DataTable


    ''' <summary>
    ''' Loads all working tables with one database call and assigns them by fixed position in the
    ''' returned DataSet: 0 articles, 1 employees, 2 payment methods, 3 administrators, 4
    ''' touch-group states, 5 the second touch-group input, 6 system payments, 7 secondary barcodes.
    ''' Changing the order of result sets in DBase_Djelatnik_INIT_ALL_WORKING_TABLES shifts every
    ''' assignment below. If a step fails, the tables assigned before it keep their new contents and
    ''' the later ones keep their previous contents. An error box is then shown and the exception is
    ''' logged.
    ''' </summary>
    Sub modDjelatnik_INIT_ALL_WORKING_TABLES()
        Dim INIT_WORKING_TABLES_DS As DataSet

        Try
            ' One round trip returns every table, so positions 0 to 7 all come from the same read.
            INIT_WORKING_TABLES_DS = var_DatabaseObject.DBase_Djelatnik_INIT_ALL_WORKING_TABLES()
            var_DTable_ARTIKLI = INIT_WORKING_TABLES_DS.Tables(0)
            var_DTable_DJELATNICI = INIT_WORKING_TABLES_DS.Tables(1)
            var_DTable_NACINI_PLACANJA = INIT_WORKING_TABLES_DS.Tables(2)
            var_DTable_ADMINISTRATORS = INIT_WORKING_TABLES_DS.Tables(3)


            ' Clone copies only the schema, so the filtered table starts empty with the same
            ' columns. ImportRow needs those matching columns to copy each kept row.
            Dim tbl_TouchGrupeStanje As DataTable = INIT_WORKING_TABLES_DS.Tables(4).Clone

            For Each row As DataRow In INIT_WORKING_TABLES_DS.Tables(4).Rows
                ' Only groups whose broj_artikala is not zero are kept. For example, groups
                ' reporting 5, 0 and 3 articles leave two rows for the touch-screen list object.
                If mod_convert_data_DB_To_APP_Get_INTEGER(row("broj_artikala")) <> 0 Then
                    tbl_TouchGrupeStanje.ImportRow(row)
                End If
            Next

            ' The top list is queried only when the touch group is enabled, and Broj_Artikala sets
            ' how many articles it asks for.
            If varConfig_TOP_ARTIKLI_TOUCH_GROUP.Use_TopArtikliTouchGroup Then
                var_DTable_TOP_LISTA_ARTIKALA = var_DatabaseObject.DBase_Izvjesca_Get_TOP_LISTA_ARTIKALA(varConfig_TOP_ARTIKLI_TOUCH_GROUP.Broj_Artikala)
            Else
                ' Set to Nothing explicitly, so a reload after the option is switched off does not
                ' pass an older top list to the touch-screen object.
                var_DTable_TOP_LISTA_ARTIKALA = Nothing
            End If
            ' Must come after var_DTable_ARTIKLI and var_DTable_TOP_LISTA_ARTIKALA are assigned,
            ' because both are passed into the constructor.
            var_TouchArtikliObj = New cls_osn_GRUPA_TOUCH_SCREEN_List(tbl_TouchGrupeStanje, INIT_WORKING_TABLES_DS.Tables(5), var_DTable_ARTIKLI, var_DTable_TOP_LISTA_ARTIKALA)
            var_DTable_PLACANJA_SYS = INIT_WORKING_TABLES_DS.Tables(6)

            '23 09 2024
            var_DTable_ARTIKLI_BAR_KODOVI = INIT_WORKING_TABLES_DS.Tables(7)
        Catch ex As Exception
            ' Failures are shown to the user and also written to the error log with the full
            ' exception text.
            Dim MsgFrm As New frm_Pub_MESSAGEBOX("Error loading working tables. - " + ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgFrm.ShowDialog()

            mod_log_ErrorFileWrite("12668000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first administrator row whose password or RF ID equals the input exactly, with
    ''' case and surrounding spaces significant. It returns Nothing for blank input, for no match,
    ''' or when any exception occurs, such as Nothing input or the table not being loaded yet.
    ''' </summary>
    Function modDjelatnik_Get_ADMINISTRATOR_Row(ByVal in_sifra As String) As DataRow
        Dim i As Integer
        Dim maxI As Integer
        Dim tmpPassword As String
        Dim tmpRF_ID As String

        Try
            ' Only this check trims. "   " is rejected, but " 12" is compared as " 12". Without
            ' the check, blank input would match an administrator whose password or RF ID field
            ' reads back as empty.
            If in_sifra.Trim = "" Then
                Return Nothing
            End If

            maxI = var_DTable_ADMINISTRATORS.Rows.Count
            Dim tmpResDataRow As DataRow = Nothing

            For i = 0 To maxI - 1
                tmpPassword = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_ADMINISTRATORS.Rows(i).Item("adm_password"))
                tmpRF_ID = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_ADMINISTRATORS.Rows(i).Item("adm_rf_id"))
                ' Or evaluates both comparisons, and a hit on either field is enough. Exit For
                ' keeps the first matching row in table order, so when two administrators share a
                ' value the earlier row wins.
                If (in_sifra = tmpPassword) Or (in_sifra = tmpRF_ID) Then
                    tmpResDataRow = var_DTable_ADMINISTRATORS.Rows(i)
                    Exit For
                End If
            Next i

            Return tmpResDataRow
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the first employee whose dj_sifra equals the input exactly. It returns Nothing when
    ''' nothing matches or an exception is raised.
    ''' </summary>
    Function modDjelatnik_Get_DJELATNIK_Row_BY_SIFRA(ByVal in_password As String) As DataRow
        Dim tmp_sifra As String
        Dim tmpRow As DataRow
        Dim tmpResDataRow As DataRow

        Try
            ' In VB a Nothing string compares equal to "", so both Nothing and empty input return
            ' Nothing here before the loop. That stops a blank input from matching an employee
            ' whose code is empty. Whitespace-only input is not caught by this check.
            If in_password = "" Then
                Return Nothing
            End If

            tmp_sifra = ""
            tmpResDataRow = Nothing

            ' The loop scans in table order and exits at the first equal code, so a duplicate code
            ' later in the table is never returned.
            For Each tmpRow In var_DTable_DJELATNICI.Rows
                tmp_sifra = mod_convert_data_DB_To_APP_Get_TEXT(tmpRow.Item("dj_sifra"))
                If in_password = tmp_sifra Then
                    tmpResDataRow = tmpRow
                    Exit For
                End If
            Next

            Return tmpResDataRow
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the first employee whose dj_barcode equals the scanned value exactly, with case
    ''' significant. It returns Nothing for empty or Nothing input, for no match, or on an
    ''' exception.
    ''' </summary>
    Function modDjelatnik_Get_DJELATNIK_Row_BY_BAR_CODE(ByVal in_barcode As String) As DataRow
        Dim tmp_barcode As String
        Dim tmpRow As DataRow
        Dim tmpResDataRow As DataRow
        Try
            ' Without this check, an empty scan would match the first employee whose barcode field
            ' reads back as empty.
            If in_barcode = "" Then
                Return Nothing
            End If


            tmp_barcode = ""
            tmpResDataRow = Nothing

            For Each tmpRow In var_DTable_DJELATNICI.Rows
                tmp_barcode = mod_convert_data_DB_To_APP_Get_TEXT(tmpRow.Item("dj_barcode"))
                If in_barcode = tmp_barcode Then
                    tmpResDataRow = tmpRow
                    Exit For
                End If
            Next

            Return tmpResDataRow
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first article row whose ar_id_pk equals in_ID. It returns Nothing when no row
    ''' matches or when the scan throws, for example before the article table is loaded.
    ''' </summary>
    Function modDjelatnik_Get_ARTIKAL_ByID_Row(ByVal in_ID As Integer) As DataRow
        Dim i As Integer
        Dim maxI As Integer


        Try
            maxI = var_DTable_ARTIKLI.Rows.Count
            For i = 0 To maxI - 1
                ' The stored key goes through the shared integer converter before the comparison,
                ' so the column's stored type does not have to be Integer.
                If mod_convert_data_DB_To_APP_Get_INTEGER(var_DTable_ARTIKLI.Rows(i).Item("ar_id_pk")) = in_ID Then
                    Return var_DTable_ARTIKLI.Rows(i)
                End If
            Next i
        Catch ex As Exception
            Return Nothing
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Matches the article code without regard to case, because both sides are upper-cased: input
    ''' "ab12" finds a row whose ar_sifra is "AB12". The first match in table order is returned. It
    ''' returns Nothing when nothing matches or an exception occurs; a Nothing input throws on
    ''' ToUpper and ends in the Catch.
    ''' </summary>
    Function modDjelatnik_Get_ARTIKAL_BySifra_Row(ByVal in_code As String) As DataRow
        Dim i As Integer
        Dim maxI As Integer
        Dim ARTIKAL_CODE_DB As String


        Try
            maxI = var_DTable_ARTIKLI.Rows.Count
            For i = 0 To maxI - 1
                ARTIKAL_CODE_DB = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_ARTIKLI.Rows(i).Item("ar_sifra"))


                ' There is no blank-input check here, so an empty code is compared like any other
                ' value.
                If ARTIKAL_CODE_DB.ToUpper = in_code.ToUpper Then
                    Return var_DTable_ARTIKLI.Rows(i)
                End If
            Next i
        Catch ex As Exception
            Return Nothing
        End Try

        Return Nothing

    End Function

    ''' <summary>
    ''' Resolves a typed or scanned code to an article in two passes. First it walks the article
    ''' table and tests each row's primary barcode, then its code, both without regard to case. Only
    ''' if no row matches does it search the secondary barcode table, where the comparison is exact,
    ''' and then look up the linked article by ID. It returns Nothing for empty input, no match, or
    ''' an exception.
    ''' </summary>
    Function modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(ByVal in_code As String) As DataRow
        Dim i As Integer
        Dim maxI As Integer
        Dim ARTIKAL_CODE_DB As String
        Dim ARTIKAL_BARCODE_DB As String

        Try

            ' Without this check, an empty input would match the first article whose barcode or
            ' code reads back as empty.
            If in_code = "" Then
                Return Nothing
            End If


            maxI = var_DTable_ARTIKLI.Rows.Count
            For i = 0 To maxI - 1
                ARTIKAL_CODE_DB = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_ARTIKLI.Rows(i).Item("ar_sifra"))
                ARTIKAL_BARCODE_DB = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_ARTIKLI.Rows(i).Item("ar_barcode"))

                ' The barcode and the code are tested row by row, not table by table. If row 1's
                ' code equals row 2's barcode, row 1 is returned because it is reached first.
                If ARTIKAL_BARCODE_DB.ToUpper = in_code.ToUpper Then
                    Return var_DTable_ARTIKLI.Rows(i)
                End If

                ' The code match is also case-insensitive: input "kava" matches ar_sifra "KAVA".
                If ARTIKAL_CODE_DB.ToUpper = in_code.ToUpper Then
                    Return var_DTable_ARTIKLI.Rows(i)
                End If
            Next


            'take into account secondary barcodes
            Dim tmp_arbk_ar_barcode As String
            Dim tmp_arbk_ar_id_fk As Integer

            Dim tmp_ar_id_pk As Integer

            ' Reached only when no article matched on its primary barcode or code, so a primary
            ' match always takes priority over a secondary barcode.
            For Each TmpRow As DataRow In var_DTable_ARTIKLI_BAR_KODOVI.Rows

                tmp_arbk_ar_barcode = mod_convert_data_DB_To_APP_Get_TEXT(TmpRow.Item("arbk_ar_barcode"))
                tmp_arbk_ar_id_fk = mod_convert_data_DB_To_APP_Get_INTEGER(TmpRow.Item("arbk_ar_id_fk"))

                ' Unlike the primary pass, this is an exact comparison: a secondary barcode "abc"
                ' does not match input "ABC".
                If tmp_arbk_ar_barcode = in_code Then

                    'one row found in var_DTable_ARTIKLI_BAR_KODOVI - need to get main article
                    For Each ArticleRow As DataRow In var_DTable_ARTIKLI.Rows

                        tmp_ar_id_pk = mod_convert_data_DB_To_APP_Get_INTEGER(ArticleRow.Item("ar_id_pk"))

                        If tmp_arbk_ar_id_fk = tmp_ar_id_pk Then
                            Return ArticleRow
                        End If

                    Next
                End If
            Next

            Return Nothing

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the price from the named price column for the article with in_ID. If that price
    ''' rounds to zero at two decimals, it falls back to ar_cijena_mpc_1; for example 0.001 rounds
    ''' to 0.00, so the ar_cijena_mpc_1 value is returned. An unknown ID returns 0.0. Unlike the
    ''' other lookups, errors such as a wrong column name are rethrown as a new Exception that
    ''' carries only the original message, so callers must handle them.
    ''' </summary>
    Function modDjelatnik_Get_ARTIKAL_CIJENA_By_ID_CijenaColumn(ByVal in_ID As Integer, ByVal in_cijena_ColumnName As String) As Double
        Dim i As Integer
        Dim maxI As Integer

        Dim ResDouble As Double = 0.0


        Try
            maxI = var_DTable_ARTIKLI.Rows.Count
            For i = 0 To maxI - 1
                If mod_convert_data_DB_To_APP_Get_INTEGER(var_DTable_ARTIKLI.Rows(i).Item("ar_id_pk")) = in_ID Then
                    ResDouble = mod_convert_data_DB_To_APP_Get_DOUBLE(var_DTable_ARTIKLI.Rows(i).Item(in_cijena_ColumnName))

                    ' The rounding keeps tiny stored amounts from counting as a real price. Any
                    ' value that rounds to 0.00 at two decimals falls back to ar_cijena_mpc_1.
                    If mod_public_ROUND_DOUBLE(ResDouble, 2) = 0 Then
                        ResDouble = mod_convert_data_DB_To_APP_Get_DOUBLE(var_DTable_ARTIKLI.Rows(i).Item("ar_cijena_mpc_1"))
                    End If

                    ' Stops at the first row with the ID, so a duplicate key later in the table is
                    ' never read.
                    Exit For
                End If
            Next i

            Return ResDouble
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finds the payment method in category OTHER_OSTALO whose name is "OSTALO" in any letter case.
    ''' Both conditions must hold. It returns Nothing when no such row exists or the scan fails.
    ''' </summary>
    Function modDjelatnik_Get_NACIN_PLACANJA_OSTALO_Row() As DataRow
        Dim i As Integer
        Dim maxI As Integer

        Dim tmpCAT_ID As Integer
        Dim tmpNAME As String

        Try
            maxI = var_DTable_NACINI_PLACANJA.Rows.Count

            ' These starting values are overwritten on every iteration before they are compared,
            ' so they only matter for an empty table, where the loop does not run.
            tmpCAT_ID = -1
            tmpNAME = ""

            For i = 0 To maxI - 1
                tmpCAT_ID = mod_convert_data_DB_To_APP_Get_INTEGER(var_DTable_NACINI_PLACANJA.Rows(i).Item("np_category_fk"))
                tmpNAME = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_NACINI_PLACANJA.Rows(i).Item("np_name"))

                ' Checking the name as well as the category picks the one method named "OSTALO"
                ' even if several methods share that category. The name is upper-cased, so
                ' "Ostalo" also matches.
                If (tmpCAT_ID = Enum_Placanje_Type.OTHER_OSTALO) And (tmpNAME.ToUpper = "OSTALO") Then
                    Return var_DTable_NACINI_PLACANJA.Rows(i)
                End If
            Next i

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns sypl_name_long for the system payment with in_ID. An unknown ID or an exception
    ''' gives "", so callers cannot tell a missing row from a stored empty name.
    ''' </summary>
    Function modDjelatnik_Get_SYS_PLACANJE_NAME_LONG_BY_ID(ByVal in_ID As Integer) As String
        Dim i As Integer
        Dim maxI As Integer

        Dim tmpID As Integer
        Dim tmpResName As String


        Try
            maxI = var_DTable_PLACANJA_SYS.Rows.Count
            tmpResName = ""

            For i = 0 To maxI - 1
                tmpID = mod_convert_data_DB_To_APP_Get_INTEGER(var_DTable_PLACANJA_SYS.Rows(i).Item("sypl_id_pk"))

                ' The first row with the matching ID wins, and Exit For stops the scan.
                If tmpID = in_ID Then
                    tmpResName = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_PLACANJA_SYS.Rows(i).Item("sypl_name_long"))
                    Exit For
                End If
            Next i

            Return tmpResName
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same search as the long-name function, but it returns sypl_name_short. An unknown ID or an
    ''' error also gives "".
    ''' </summary>
    Function modDjelatnik_Get_SYS_PLACANJE_NAME_SHORT_BY_ID(ByVal in_ID As Integer) As String
        Dim i As Integer
        Dim maxI As Integer

        Dim tmpID As Integer
        Dim tmpResName As String


        Try
            maxI = var_DTable_PLACANJA_SYS.Rows.Count
            tmpResName = ""

            For i = 0 To maxI - 1
                tmpID = mod_convert_data_DB_To_APP_Get_INTEGER(var_DTable_PLACANJA_SYS.Rows(i).Item("sypl_id_pk"))

                If tmpID = in_ID Then
                    tmpResName = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_PLACANJA_SYS.Rows(i).Item("sypl_name_short"))
                    Exit For
                End If
            Next i

            Return tmpResName
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the first payment method, in table order, whose np_category_fk equals the given
    ''' category ID. It returns Nothing when none matches or the scan fails. Unlike
    ''' modDjelatnik_Get_NACIN_PLACANJA_OSTALO_Row, the name is not part of the test.
    ''' </summary>
    Function modDjelatnik_Get_NACIN_PLACANJA_By_MainCategory_ID(ByVal in_mainCategory_ID As Integer) As DataRow
        Dim i As Integer
        Dim maxI As Integer

        Dim tmpCAT_ID As Integer
        Dim tmpNAME As String


        Try
            maxI = var_DTable_NACINI_PLACANJA.Rows.Count

            tmpCAT_ID = -1
            tmpNAME = ""

            For i = 0 To maxI - 1
                tmpCAT_ID = mod_convert_data_DB_To_APP_Get_INTEGER(var_DTable_NACINI_PLACANJA.Rows(i).Item("np_category_fk"))
                tmpNAME = mod_convert_data_DB_To_APP_Get_TEXT(var_DTable_NACINI_PLACANJA.Rows(i).Item("np_name"))

                If (tmpCAT_ID = in_mainCategory_ID) Then
                    Return var_DTable_NACINI_PLACANJA.Rows(i)
                End If
            Next i

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#Region "User Tool Option"
    ''' <summary>
    ''' Shows the about dialog modally and disposes it once it closes. Errors are only logged.
    ''' </summary>
    Sub mod_StartOpt_StartOption_O_PROGRAMU()
        Try
            Dim frm As frm_Service_Info_O_PROGRAMU
            frm = New frm_Service_Info_O_PROGRAMU
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            mod_log_ErrorFileWrite("23200000" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the fiscalisation status dialog if the passed employee settings allow it; otherwise it
    ''' shows a timed "option not allowed" message.
    ''' </summary>
    Sub mod_StartOpt_StartOption_FISKALIZACIJA_STATUS(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim FiskStatusFrm As frm_Service_Pod_Fiskal_STATUS
        Try
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS Then
                FiskStatusFrm = New frm_Service_Pod_Fiskal_STATUS
                ' The form is filled with the current configuration before it opens modally.
                FiskStatusFrm.DisplayCurrentConfig()
                ' After the dialog closes, the main form refreshes its fiscalisation display
                ' whether or not anything changed.
                FiskStatusFrm.ShowDialog()

                'if changes happend
                memfrm_frmMain.DisplayFiskalizacijaInfo()

            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200001" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lists receipts still waiting for a fiscal signature so they can be sent again. It is gated
    ''' by the same FISKALIZACIJA_STATUS flag as the status dialog, and the main form's fiscal info
    ''' is refreshed afterwards.
    ''' </summary>
    Sub mod_StartOpt_StartOption_FISKALIZACIJA_NAKNADNO_POTPISIVANJE(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Try
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_FISKALIZACIJA_STATUS Then

                ' The hard-coded range runs from year 2000 to year 2100, so the query is not
                ' limited to a chosen period.
                Dim FIS_STATUS_NEPOTPISANI_List As cls_preg_Racuni_FISK_NEPOTPISANI_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(New Date(2000, 1, 1), New Date(2100, 1, 1))
                Dim frm_FISK As New frm_Manag_RACUN_Dostava_Nepotpisanih
                frm_FISK.SetData(FIS_STATUS_NEPOTPISANI_List)
                frm_FISK.ShowDialog()

                'if changes happend
                memfrm_frmMain.DisplayFiskalizacijaInfo()


            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200163" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows the warehouse menu and, on OK, dispatches on the clicked button's name. Each option
    ''' checks its own permission on in_DjelatnikSettings: the PRIMKE flag covers both receipt entry
    ''' and the receipt list, and the same pattern holds for issue notes and inventories. The
    ''' availability check for the open bill has no permission test. A button name that matches no
    ''' Case does nothing, so renaming a button on the menu form requires the same change here.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_IZBORNIK(ByVal inOtvRacun As cls_main_RACUN, ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim frm As frm_Djelatnik_OPCIJE_SKLADISTE
        Try
            frm = New frm_Djelatnik_OPCIJE_SKLADISTE
            frm.ShowDialog()
            ' Any result other than OK, such as closing the menu, skips the dispatch entirely.
            If frm.DialogResult = DialogResult.OK Then
                Select Case frm.Sel_Btn_Name
                    Case "btn_Option_STANJE_SKLADISTA"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_PREGLED Then
                            mod_StartOpt_StartOption_SKLADISTE_STANJE()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If
                    Case "btn_Option_UPIS_PRIMKE"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_PRIMKE Then
                            mod_StartOpt_StartOption_SKLADISTE_PRIMKE_UPIS()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If
                    Case "btn_Option_LISTA_PRIMKI"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_PRIMKE Then
                            mod_StartOpt_StartOption_SKLADISTE_PRIMKE_LISTA()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If

                    Case "btn_Option_UPIS_IZDATNICE"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE Then
                            mod_StartOpt_StartOption_SKLADISTE_IZDATNICE_UPIS()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If
                    Case "btn_Option_LISTA_IZDATNICA"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_IZDATNICE Then
                            mod_StartOpt_StartOption_SKLADISTE_IZDATNICE_LISTA()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If

                    Case "btn_Option_UPIS_INVENTURE"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_INVENTURE Then
                            mod_StartOpt_StartOption_SKLADISTE_INVENTURE_UPIS()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If
                    Case "btn_Option_LISTA_INVENTURA"
                        If in_DjelatnikSettings.var_CONFIG_Djelatnik_SKLADISTE_INVENTURE Then
                            mod_StartOpt_StartOption_SKLADISTE_INVENTURE_LISTA()
                        Else
                            Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                            msgBox.ShowDialog()
                        End If
                    ' The currently open bill is passed through so its lines can be checked
                    ' against stock.
                    Case "btn_Option_DOSTUPNOST_ARTIKALA_ZA_RACUN"
                        mod_StartOpt_StartOption_SKLADISTE_DOSTUPNOST_ARTIKALA_ZA_RACUN(inOtvRacun)

                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200002" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Builds a stock-state report either as of now (Yes) or as of a chosen past day and time (No).
    ''' The period always starts at a fixed year-2000 midnight, so only the end changes. Cancelling
    ''' any of the three dialogs exits without querying. The calculation runs inside a progress form
    ''' over active product articles, and its result opens in the detailed stock report.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_STANJE()
        Dim ChooseStanjeFrm As frm_Input_TWO_OPTIONS

        Dim dateStart As Date
        Dim DateEnd As Date

        Try
            ChooseStanjeFrm = New frm_Input_TWO_OPTIONS(str_UC_Djelatnik_Select_Skladiste_Msg, str_UC_Djelatnik_Select_Skladiste_TRENUTNO, str_UC_Djelatnik_Select_Skladiste_POVIJEST)
            ChooseStanjeFrm.ShowDialog()

            If ChooseStanjeFrm.DialogResult = DialogResult.Yes Then
                dateStart = New Date(2000, 1, 1, 0, 0, 0)
                ' The end is rebuilt from date parts, which drops the sub-second part of the
                ' current time.
                DateEnd = New Date(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second)

            ElseIf ChooseStanjeFrm.DialogResult = DialogResult.No Then
                memFrm_Izvj_SelectDay.ShowDialog()
                If memFrm_Izvj_SelectDay.DialogResult = DialogResult.OK Then
                    Dim selectDay As Date
                    selectDay = memFrm_Izvj_SelectDay.var_SelectedDay
                    Dim select_timeFrm As New frm_Pub_SELECT_DAY_WITH_TIME
                    ' The time picker opens with the current hour and minute, and shows the chosen
                    ' day as dd.MM.yyyy text.
                    select_timeFrm.SetData(str_frmQueryTime_STANJE_SKLADISTA, str_frmQueryTime_SELECTED_DATE, selectDay.ToString("dd.MM.yyyy"), Now.Hour, Now.Minute)
                    select_timeFrm.ShowDialog()
                    If select_timeFrm.DialogResult = DialogResult.OK Then
                        dateStart = New Date(2000, 1, 1, 0, 0, 0)
                        ' Seconds are fixed at 0. Picking a day and 18:30 gives an end of 18:30:00
                        ' on that day.
                        DateEnd = New Date(selectDay.Year, selectDay.Month, selectDay.Day, select_timeFrm.var_Selected_HOUR, select_timeFrm.var_Selected_MINUTE, 0)
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' Only active articles in the PROIZVOD main category are passed to the stock
            ' calculation.
            Dim ArtFilterObj As cls_osn_ARTIKAL_List = New cls_osn_ARTIKAL_List
            ArtFilterObj.Query_ar_is_active = Enum_Podatak_Active.AKTIVAN
            ArtFilterObj.Query_ar_kat_id_fk = Enum_MainCategory_ID.PROIZVOD
            ArtFilterObj = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ArtFilterObj)

            Dim StanjeSkladisteDetaljnoObj As cls_sklad_REPORT_Stanje_Detaljno = New cls_sklad_REPORT_Stanje_Detaljno
            StanjeSkladisteDetaljnoObj.DateStart = dateStart
            StanjeSkladisteDetaljnoObj.DateEnd = DateEnd
            StanjeSkladisteDetaljnoObj.DTable_Artikli = ArtFilterObj.Lista_DTable

            ' The progress form runs the SKLADISTE_STANJE action against the database with the
            ' query object. An empty Var_ErrorDescription is what marks success below.
            Dim WaitBarFrm As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_STANJE, var_DatabaseObject, str_UC_Admin_WaitMsg_STANJE_SKLADISTA, StanjeSkladisteDetaljnoObj)
            WaitBarFrm.ShowDialog()


            If WaitBarFrm.Var_ErrorDescription = "" Then
                Dim tmpStanjeSkladisteDetaljno As New cls_sklad_REPORT_Stanje_Detaljno
                tmpStanjeSkladisteDetaljno = WaitBarFrm.v_ResultObj

                Dim StanjeSkladistaDetaljnoFrm As frm_Skladiste_Report_SKLADISTE_DETALJNO
                StanjeSkladistaDetaljnoFrm = New frm_Skladiste_Report_SKLADISTE_DETALJNO
                ' The report form gets the result object produced by the progress form, not the
                ' query object built above.
                StanjeSkladistaDetaljnoFrm.SetData(tmpStanjeSkladisteDetaljno)
                StanjeSkladistaDetaljnoFrm.ShowDialog()
            Else
                Dim ERRMsg As New frm_Pub_MESSAGEBOX(WaitBarFrm.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                ERRMsg.ShowDialog()
            End If
        Catch ex As Exception
            ' The text shown to the user is derived from the full exception string by
            ' mod_public_Get_DBase_ErrorMessage, and the raw exception text is logged.
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200003" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lists goods receipts for a chosen period, either for every supplier or for one supplier. The
    ''' period is widened to whole days, and the supplier defaults stay at ID -1 with an empty name
    ''' when all are wanted. If the list form closes with Retry, a new receipt entry is opened
    ''' straight away.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_PRIMKE_LISTA()
        Dim dateStart As Date = Nothing
        Dim DateEnd As Date = Nothing

        Dim Dobavljac_ID As Integer = -1
        Dim Dobavljac_NAME As String = ""

        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = DialogResult.OK Then
                Dim dateSTART_TMP As Date
                Dim dateEnd_TMP As Date

                dateSTART_TMP = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                dateEnd_TMP = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                dateStart = New Date(dateSTART_TMP.Year, dateSTART_TMP.Month, dateSTART_TMP.Day, 0, 0, 0)
                ' The period covers whole days: start at 00:00:00 on the first day and end at
                ' 23:59:59 on the last, so the entire last day is included.
                DateEnd = New Date(dateEnd_TMP.Year, dateEnd_TMP.Month, dateEnd_TMP.Day, 23, 59, 59)

                'lets choose

                'show option frm
                Dim frm As New frm_Input_TWO_OPTIONS("OPCIJA ZA LISTU PRIMKI", "SVE PRIMKE U PERIODU", "PRIMKE ODABRANOG DOBAVLJAČA U PERIODU")
                frm.ShowDialog()
                ' The Yes branch is empty on purpose: choosing all receipts keeps Dobavljac_ID at
                ' -1 and the name at "". Results other than Yes or No exit.
                If frm.DialogResult = DialogResult.Yes Then
                ElseIf frm.DialogResult = DialogResult.No Then
                    'choose Dobavljac

                    Dim ListaDobaljaca As cls_osn_DOBAVLJAC_List = var_DatabaseObject.DBase_Get_DOBAVLJACI_LISTA
                    Dim SelLstFrm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
                    SelLstFrm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.DOBAVLJACI
                    SelLstFrm.SetData(ListaDobaljaca.Lista_DView)
                    SelLstFrm.ShowDialog()

                    ' If the supplier list is cancelled, Dobavljac_ID stays -1 and the query runs
                    ' with the all-suppliers defaults.
                    If SelLstFrm.DialogResult = DialogResult.OK Then
                        ' The supplier ID and name are read from the selected grid row's do_id_pk
                        ' and do_name cells.
                        Dobavljac_ID = mod_convert_data_DB_To_APP_Get_INTEGER(SelLstFrm.sel_Row.Cells("do_id_pk").Value)
                        Dobavljac_NAME = mod_convert_data_DB_To_APP_Get_TEXT(SelLstFrm.sel_Row.Cells("do_name").Value)
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If


            Dim primkeQuery As cls_sklad_PRIMKA_Query = New cls_sklad_PRIMKA_Query
            primkeQuery.DateStart = dateStart
            primkeQuery.DateEnd = DateEnd
            primkeQuery.Dobavljac_ID = Dobavljac_ID
            primkeQuery.Dobavljac_Name = Dobavljac_NAME
            primkeQuery.Broj = ""


            ' The query object carries the period, the supplier filter and an empty Broj value.
            Dim primkeLista As cls_sklad_PRIMKA_List = var_DatabaseObject.DBase_Skladiste_Get_PRIMKE_LIST(primkeQuery)

            Dim primkeFrm As frm_Skladiste_PRIMKA_List
            primkeFrm = New frm_Skladiste_PRIMKA_List
            primkeFrm.SetData(primkeLista)
            primkeFrm.ShowDialog()

            '25 04 2024 change if because new code
            If primkeFrm.DialogResult = DialogResult.Retry Then
                ' Retry from the list form is the signal to start a new receipt.
                mod_StartOpt_StartOption_SKLADISTE_PRIMKE_UPIS()
            End If

        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200004" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new goods receipt: the database supplies an initial receipt object, and the item
    ''' form opens in VIEW_EDIT mode with the exit message for changes saved but not yet posted.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_PRIMKE_UPIS()
        Dim primkaObj As cls_sklad_PRIMKA_Item
        Dim primkaFrm As frm_Skladiste_PRIMKA_Item

        Try
            primkaObj = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_INIT()

            primkaFrm = New frm_Skladiste_PRIMKA_Item
            primkaFrm.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            primkaFrm.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO

            primkaFrm.SetData(primkaObj)
            primkaFrm.ShowDialog()
        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200005" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lists issue notes for the chosen period. The start and end are passed as returned by the
    ''' period form, without the whole-day widening applied to receipts and inventories. Retry from
    ''' the list form opens a new issue note.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_IZDATNICE_LISTA()
        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = DialogResult.OK Then
                Dim dateStart As Date
                Dim DateEnd As Date

                dateStart = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                DateEnd = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                ' The third argument is passed as False to the list query.
                Dim izdatniceLista As cls_sklad_IZDATNICA_List = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICE_LIST(dateStart, DateEnd, False)

                Dim izdatniceFrm As frm_Skladiste_IZDATNICA_List
                izdatniceFrm = New frm_Skladiste_IZDATNICA_List
                izdatniceFrm.SetData(izdatniceLista)
                izdatniceFrm.ShowDialog()

                If izdatniceFrm.DialogResult = DialogResult.Retry Then
                    mod_StartOpt_StartOption_SKLADISTE_IZDATNICE_UPIS()
                End If
            End If
        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200084" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new issue note from an initial object from the database, opened in VIEW_EDIT mode
    ''' with the same exit message as receipts.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_IZDATNICE_UPIS()
        Dim izdatnicaObj As cls_sklad_IZDATNICA_Item
        Dim izdatnicaFrm As frm_Skladiste_IZDATNICA_Item

        Try
            izdatnicaObj = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICA_INIT

            izdatnicaFrm = New frm_Skladiste_IZDATNICA_Item
            izdatnicaFrm.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            izdatnicaFrm.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO

            izdatnicaFrm.SetData(izdatnicaObj)
            izdatnicaFrm.ShowDialog()
        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200085" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lists inventories for the chosen period, widened to run from 00:00:00 on the first day to
    ''' 23:59:59 on the last. Retry from the list form opens a new inventory entry.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_INVENTURE_LISTA()
        Try

            memFrm_Izvj_SelectPeriod.ShowDialog()
            If memFrm_Izvj_SelectPeriod.DialogResult = DialogResult.OK Then
                Dim dateStart As Date
                Dim DateEnd As Date

                dateStart = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                DateEnd = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                dateStart = New Date(dateStart.Year, dateStart.Month, dateStart.Day, 0, 0, 0)
                DateEnd = New Date(DateEnd.Year, DateEnd.Month, DateEnd.Day, 23, 59, 59)

                Dim inventuraLista As cls_sklad_INVENTURA_List = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_LIST(dateStart, DateEnd, False)

                Dim inventuraFrm As frm_Skladiste_INVENTURA_List
                inventuraFrm = New frm_Skladiste_INVENTURA_List
                inventuraFrm.SetData(inventuraLista)
                inventuraFrm.ShowDialog()

                If inventuraFrm.DialogResult = DialogResult.Retry Then
                    mod_StartOpt_StartOption_SKLADISTE_INVENTURE_UPIS()
                End If
            End If
        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200084" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new inventory from an initial object from the database. The form opens in VIEW_EDIT
    ''' mode with the same exit message as the other warehouse documents.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_INVENTURE_UPIS()
        Dim izdatnicaObj As cls_sklad_INVENTURA_Item
        Dim izdatnicaFrm As frm_Skladiste_INVENTURA_Item

        Try
            izdatnicaObj = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_INIT

            izdatnicaFrm = New frm_Skladiste_INVENTURA_Item
            izdatnicaFrm.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            izdatnicaFrm.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO

            izdatnicaFrm.SetData(izdatnicaObj)
            izdatnicaFrm.ShowDialog()
        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23253385" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Checks the stock available for the lines on the open bill. An empty bill is rejected with a
    ''' timed message. The lines are copied to a new table with an added STANJE_SKLADISTA column,
    ''' and the wait form's background action fills the result. OK opens the availability report,
    ''' Abort shows the worker's error message, and any other result just returns.
    ''' </summary>
    Sub mod_StartOpt_StartOption_SKLADISTE_DOSTUPNOST_ARTIKALA_ZA_RACUN(ByVal inRacun As cls_main_RACUN)
        Dim tmpDostupnostReportObj As cls_sklad_REPORT_Dostupnost_Info
        Dim frm As frm_Skladiste_Report_DOSTUPNOST_INFO
        Dim MsgFrm As frm_Pub_MESSAGEBOX
        Dim JARMsgFrm As frm_Pub_MESSAGEBOX_TIMER

        Dim WaitFrm As frm_Pub_WAIT_BW_MAIN

        Try
            If inRacun.StavkeRacunaDView.Count = 0 Then
                JARMsgFrm = New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                JARMsgFrm.ShowDialog()
                Exit Sub
            End If

            tmpDostupnostReportObj = New cls_sklad_REPORT_Dostupnost_Info

            ' ToTable creates a new DataTable, so adding the stock column below does not change
            ' the bill's own line view.
            tmpDostupnostReportObj.Artikli_DTable_RAW = inRacun.StavkeRacunaDView.ToTable
            ' The added column is typed Double so the background action has a column for the stock
            ' quantity of each line.
            tmpDostupnostReportObj.Artikli_DTable_RAW.Columns.Add("STANJE_SKLADISTA", Type.GetType("System.Double"))

            WaitFrm = New frm_Pub_WAIT_BW_MAIN
            WaitFrm.enum_IndexDBAction = Enum_DB_Wait.PROVJERA_DOSTUPNOSTI_ARTIKALA
            WaitFrm.ArgumentObj_1 = tmpDostupnostReportObj
            ' The current time is passed as the second argument next to the report object.
            WaitFrm.ArgumentObj_2 = Now()
            WaitFrm.ShowDialog()

            If WaitFrm.DialogResult = DialogResult.OK Then
                tmpDostupnostReportObj = WaitFrm.ResObj
                ' The report form is built with the constructor argument 2 and receives the result
                ' object from the wait form.
                frm = New frm_Skladiste_Report_DOSTUPNOST_INFO(2)
                frm.SetData(tmpDostupnostReportObj)
                frm.ShowDialog()
            ElseIf WaitFrm.DialogResult = DialogResult.Abort Then
                MsgFrm = New frm_Pub_MESSAGEBOX(WaitFrm.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                MsgFrm.ShowDialog()
                Exit Sub
            End If

        Catch ex As Exception
            MsgFrm = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgFrm.ShowDialog()
            mod_log_ErrorFileWrite("23200006" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows the reports menu and, on OK, calls the report whose button was clicked. The employee
    ''' ID and name are passed only to the per-employee reports. There is no permission check here:
    ''' each report checks its own flag on the global varConfig_DJELATNIK_VODITELJ_USED, not on a
    ''' settings object passed in. An unmatched button name does nothing.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(ByVal in_Djelatnik_ID As Integer, ByVal in_Djelatnik_Name As String)
        Dim frm As frm_Djelatnik_OPCIJE_IZVJESTAJI
        Try
            frm = New frm_Djelatnik_OPCIJE_IZVJESTAJI
            frm.ShowDialog()
            If frm.DialogResult = DialogResult.OK Then
                Select Case frm.Sel_Btn_Name
                    Case "btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK"
                        mod_StartOpt_StartOption_IZVJESTAJI_FINANCIJSKO_DNEVNO_DJELATNIK(in_Djelatnik_ID, in_Djelatnik_Name)
                    Case "btn_Option_DNEVNI_FIN_IZVJESTAJ"
                        mod_StartOpt_StartOption_IZVJESTAJI_FINANCIJSKO_DNEVNO()
                    Case "btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE"
                        mod_StartOpt_StartOption_IZVJESTAJI_NAPOJNICE_DNEVNO()
                    Case "btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK"
                        mod_StartOpt_StartOption_IZVJESTAJI_NAPOJNICE_DNEVNO_DJELATNIK(in_Djelatnik_ID, in_Djelatnik_Name)
                    Case "btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE"
                        mod_StartOpt_StartOption_IZVJESTAJI_PROMET_NAPOJNICE_DNEVNO()
                    Case "btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK"
                        mod_StartOpt_StartOption_IZVJESTAJI_PROMET_NAPOJNICE_DNEVNO_DJELATNIK(in_Djelatnik_ID, in_Djelatnik_Name)
                    Case "btn_Option_KNJIGA_DNEVNIH_PROMETA"
                        mod_StartOpt_StartOption_IZVJESTAJI_DNEVNI_PROMET_PO_DANIMA()
                    Case "btn_Option_DNEVNA_PRODAJA_ARTIKALA"
                        mod_StartOpt_StartOption_IZVJESTAJI_DNEVNA_PRODAJA_ARTKALA()
                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200007" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows today's financial summary for one employee if the configuration allows it. The working
    ''' date comes from mod_public_Get_NadnevakRada_From_DateTime applied to the current time, and
    ''' the employee ID and name are passed to the query.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_FINANCIJSKO_DNEVNO_DJELATNIK(ByVal in_Djelatnik_ID As Integer, ByVal in_Djelatnik_Name As String)
        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_DJELATNIKA Then
                Dim tmpNadnevakRada As Date
                Dim FIN_PromDjelatnikObj As cls_izvj_Fin_DJELATNIK

                'daily account
                tmpNadnevakRada = mod_public_Get_NadnevakRada_From_DateTime(Now)

                ' 14 05 2024
                'now we have in_Djelatnik_ID and in_Djelatnik_Name
                'thu we can pass it to results
                FIN_PromDjelatnikObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_BY_DJELATNIK_ID(tmpNadnevakRada, in_Djelatnik_ID, in_Djelatnik_Name)

                Dim frm As frm_Djelatnik_IZVJ_FINANC_DJELATNIK
                frm = New frm_Djelatnik_IZVJ_FINANC_DJELATNIK
                frm.SetData(FIN_PromDjelatnikObj)
                frm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If

        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200008" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows today's totals split by employee and by payment type if the configuration allows it.
    ''' Both queries take the working date with its time stripped as the start, and New DateTime,
    ''' the minimum DateTime value, as the second argument.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_FINANCIJSKO_DNEVNO()
        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_UKUPNO Then
                Dim tmpNadnevakRada As Date
                Dim tmpNadnevakRada_DateStart As Date

                Dim FIN_PromDjelatniciObj As cls_izvj_Fin_DJELATNICI_PLACANJA
                Dim FIN_PromVrstePLacanjaObj As cls_izvj_Fin_VRSTE_PLACANJA


                'daily account
                tmpNadnevakRada = mod_public_Get_NadnevakRada_From_DateTime(Now)
                ' Keeps only the year, month and day of the working date, so the time becomes
                ' midnight.
                tmpNadnevakRada_DateStart = New Date(tmpNadnevakRada.Year, tmpNadnevakRada.Month, tmpNadnevakRada.Day)
                'collect data

                FIN_PromDjelatniciObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(tmpNadnevakRada_DateStart, New DateTime)
                FIN_PromVrstePLacanjaObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(tmpNadnevakRada_DateStart, New DateTime)

                Dim frm As frm_Izvj_Fin_DJELATNICI_PLACANJA
                frm = New frm_Izvj_Fin_DJELATNICI_PLACANJA
                frm.SetData(FIN_PromDjelatniciObj, FIN_PromVrstePLacanjaObj)
                frm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If

        Catch ex As Exception
            Dim ERRMsg_Text As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim ERRMsg As New frm_Pub_MESSAGEBOX(ERRMsg_Text, Enum_MessageBox.MSG_ERROR)
            ERRMsg.ShowDialog()
            mod_log_ErrorFileWrite("23200009" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows today's tips if allowed. The working date is passed as both start and end with the
    ''' DNEVNO period type.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_NAPOJNICE_DNEVNO()
        Dim tmpNapojniceObj As cls_izvj_Fin_NAPOJNICE
        Dim DayDate As Date

        Dim tmpNapojniceFrm As frm_Izvj_Fin_NAPOJNICE

        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE Then
                DayDate = mod_public_Get_NadnevakRada_From_DateTime(Now)
                tmpNapojniceObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(DayDate, DayDate, Enum_Period_Type.DNEVNO)

                tmpNapojniceFrm = New frm_Izvj_Fin_NAPOJNICE
                tmpNapojniceFrm.SetData(tmpNapojniceObj)
                tmpNapojniceFrm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("23200101" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Fetches today's tips the same way as the all-employee report, then narrows them to one
    ''' employee with Get_NAPOJNICE_By_Djelatnik_ID before showing them.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_NAPOJNICE_DNEVNO_DJELATNIK(ByVal in_djelatnik_ID As Integer, ByVal in_djelatnik_Name As String)
        Dim tmpNapojniceObj As cls_izvj_Fin_NAPOJNICE
        Dim tmpDnevniDanas As Date
        Dim tmpDjelatnikNapojniceObj As cls_izvj_Fin_DJELATNIK_NAPOJNICE
        Dim tmpNapojniceFrm As frm_Izvj_Fin_NAPOJNICE_Djelatnik

        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNA_NAPOJNICE_ZA_DJELATNIKA Then
                tmpDnevniDanas = mod_public_Get_NadnevakRada_From_DateTime(Now)
                tmpNapojniceObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(tmpDnevniDanas, tmpDnevniDanas, Enum_Period_Type.DNEVNO)
                tmpDjelatnikNapojniceObj = tmpNapojniceObj.Get_NAPOJNICE_By_Djelatnik_ID(in_djelatnik_ID, in_djelatnik_Name)

                tmpNapojniceFrm = New frm_Izvj_Fin_NAPOJNICE_Djelatnik
                tmpNapojniceFrm.SetData(tmpDjelatnikNapojniceObj)
                tmpNapojniceFrm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200102" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Builds the combined turnover-and-tips report for the working day from three queries. It
    ''' passes the untruncated working date, unlike FINANCIJSKO_DNEVNO, which strips the time first.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_PROMET_NAPOJNICE_DNEVNO()
        Dim tmpNadnevakRada As Date
        Dim FIN_PromDjelatniciObj As cls_izvj_Fin_DJELATNICI_PLACANJA
        Dim FIN_PromVrstePLacanjaObj As cls_izvj_Fin_VRSTE_PLACANJA
        Dim FIN_NapojniceObj As cls_izvj_Fin_NAPOJNICE
        Dim tmpFIN_PID As cls_izvj_Fin_PROMET_I_NAPOJNICE

        Dim tmpPID_DnevniPregled As frm_Izvj_Fin_PROMET_I_NAPOJNICE

        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE Then
                tmpNadnevakRada = mod_public_Get_NadnevakRada_From_DateTime(Now)

                FIN_PromDjelatniciObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(tmpNadnevakRada, New DateTime)
                FIN_PromVrstePLacanjaObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(tmpNadnevakRada, New DateTime)
                FIN_NapojniceObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(tmpNadnevakRada, tmpNadnevakRada, Enum_Period_Type.DNEVNO)

                tmpFIN_PID = New cls_izvj_Fin_PROMET_I_NAPOJNICE
                ' The three query results go in through SetData_ALL, and then the three FILL steps
                ' run in the same order as in the per-employee variant below.
                tmpFIN_PID.SetData_ALL(FIN_PromDjelatniciObj, FIN_PromVrstePLacanjaObj, FIN_NapojniceObj)

                tmpFIN_PID.FILL_Promet_I_Napojnice_MAIN()

                tmpFIN_PID.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
                tmpFIN_PID.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()

                tmpPID_DnevniPregled = New frm_Izvj_Fin_PROMET_I_NAPOJNICE
                tmpPID_DnevniPregled.SetData(tmpFIN_PID)
                tmpPID_DnevniPregled.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200103" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same combined turnover-and-tips object as the all-employee report, then extracts
    ''' one employee's part with Get_Promet_Napojnice_By_Djelatnik_ID and shows it in the
    ''' per-employee form.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_PROMET_NAPOJNICE_DNEVNO_DJELATNIK(ByVal in_djelatnik_ID As Integer, ByVal in_djelatnik_Name As String)
        Dim tmpNadnevakRada As Date
        Dim FIN_PromDjelatniciObj As cls_izvj_Fin_DJELATNICI_PLACANJA
        Dim FIN_PromVrstePLacanjaObj As cls_izvj_Fin_VRSTE_PLACANJA
        Dim FIN_NapojniceObj As cls_izvj_Fin_NAPOJNICE
        Dim tmpFIN_PID As cls_izvj_Fin_PROMET_I_NAPOJNICE
        Dim tmpDjelatnikPromet_I_Napojnice As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE

        Dim tmpPID_DnevniPregled As frm_Izvj_Fin_PROMET_I_NAPOJNICE_Djelatnik

        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PROMET_I_NAPOJNICE_ZA_DJELATNIKA Then
                tmpNadnevakRada = mod_public_Get_NadnevakRada_From_DateTime(Now)

                FIN_PromDjelatniciObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(tmpNadnevakRada, New DateTime)
                FIN_PromVrstePLacanjaObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(tmpNadnevakRada, New DateTime)
                FIN_NapojniceObj = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(tmpNadnevakRada, tmpNadnevakRada, Enum_Period_Type.DNEVNO)

                tmpFIN_PID = New cls_izvj_Fin_PROMET_I_NAPOJNICE
                tmpFIN_PID.SetData_ALL(FIN_PromDjelatniciObj, FIN_PromVrstePLacanjaObj, FIN_NapojniceObj)

                tmpFIN_PID.FILL_Promet_I_Napojnice_MAIN()

                tmpFIN_PID.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
                tmpFIN_PID.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()

                ' The narrowing happens after all FILL steps, so it works on the fully built
                ' object.
                tmpDjelatnikPromet_I_Napojnice = tmpFIN_PID.Get_Promet_Napojnice_By_Djelatnik_ID(in_djelatnik_ID, in_djelatnik_Name)

                tmpPID_DnevniPregled = New frm_Izvj_Fin_PROMET_I_NAPOJNICE_Djelatnik
                tmpPID_DnevniPregled.SetData(tmpDjelatnikPromet_I_Napojnice)
                tmpPID_DnevniPregled.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200104" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Shows the daily turnover book for a chosen period if allowed. The period runs from midnight
    ''' of the first day to 23:59:59 of the last, and the calculation runs in a progress form.
    ''' Cancelling the period picker does nothing; an error from the progress form is shown in a
    ''' message box.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_DNEVNI_PROMET_PO_DANIMA()
        Dim resObj As cls_izvj_List_DNEVNI_PROMETI_Osnovno
        Dim PromListFrm As frm_Izvj_List_DNEVNI_PROMETI_Osnovno
        Dim MsgFrm As frm_Pub_MESSAGEBOX
        Dim msgBox As frm_Pub_MESSAGEBOX_TIMER

        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNI_PROMET_PO_DANIMA Then

                memFrm_Izvj_SelectPeriod.ShowDialog()
                If memFrm_Izvj_SelectPeriod.DialogResult = DialogResult.OK Then
                    Dim dateStart_TMP As Date
                    Dim dateEnd_TMP As Date

                    dateStart_TMP = memFrm_Izvj_SelectPeriod.var_SelectedDay_Start
                    dateEnd_TMP = memFrm_Izvj_SelectPeriod.var_SelectedDay_End

                    Dim tmpQuery As cls_izvj_List_DNEVNI_PROMETI_Osnovno = New cls_izvj_List_DNEVNI_PROMETI_Osnovno
                    tmpQuery.Selected_Day_Start = New Date(dateStart_TMP.Year, dateStart_TMP.Month, dateStart_TMP.Day)
                    tmpQuery.Selected_Day_End = New Date(dateEnd_TMP.Year, dateEnd_TMP.Month, dateEnd_TMP.Day, 23, 59, 59)

                    Dim WaitFrm As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA, var_DatabaseObject, str_UC_Admin_WaitMsg_KNJIGA_DNEVNIH_PROMETA, tmpQuery)
                    WaitFrm.ShowDialog()

                    ' An empty Var_ErrorDescription means the background calculation succeeded and
                    ' v_ResultObj holds the result.
                    If WaitFrm.Var_ErrorDescription = "" Then

                        resObj = WaitFrm.v_ResultObj

                        PromListFrm = New frm_Izvj_List_DNEVNI_PROMETI_Osnovno
                        PromListFrm.SetData(resObj)
                        PromListFrm.ShowDialog()
                    Else
                        MsgFrm = New frm_Pub_MESSAGEBOX(WaitFrm.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                        MsgFrm.ShowDialog()
                    End If
                End If
            Else
                msgBox = New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("23200010" & vbNewLine & ex.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' Shows article sales for one chosen day if allowed. The picked day is stripped to midnight
    ''' and passed as both start and end of the sales query. Cancelling the day picker does nothing.
    ''' </summary>
    Sub mod_StartOpt_StartOption_IZVJESTAJI_DNEVNA_PRODAJA_ARTKALA()
        Dim tmpSelectedDay As Date

        Dim tmpMatPrAno_ArtObj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno
        Dim tmpMatPrAnoArtFrm As frm_Izvj_Mat_PRODANI_ARTIKLI_Osnovno

        Try
            If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_IZVJ_DNEVNA_PRODAJA_ARTIKALA Then
                tmpSelectedDay = mod_public_Get_NadnevakRada_From_DateTime(New Date(Now.Year, Now.Month, Now.Day))

                memFrm_Izvj_SelectDay.ShowDialog()
                If memFrm_Izvj_SelectDay.DialogResult = DialogResult.OK Then
                    Dim tmpdateOfReport As Date
                    tmpdateOfReport = memFrm_Izvj_SelectDay.var_SelectedDay

                    ' This replaces the value computed before the dialog with the picked day at
                    ' midnight.
                    tmpSelectedDay = New Date(tmpdateOfReport.Year, tmpdateOfReport.Month, tmpdateOfReport.Day)

                    tmpMatPrAno_ArtObj = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(tmpSelectedDay, tmpSelectedDay)

                    tmpMatPrAnoArtFrm = New frm_Izvj_Mat_PRODANI_ARTIKLI_Osnovno
                    tmpMatPrAnoArtFrm.SetData(tmpMatPrAno_ArtObj)
                    tmpMatPrAnoArtFrm.ShowDialog()
                End If
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200011" & vbNewLine & ex.ToString())
        End Try
    End Sub


    'napojnice 
    Sub mod_StartOpt_StartOption_NAPOJNICE(ByVal in_DjelatnikObj As cls_osn_DJELATNIK_Item)
        Dim nadnevakRada As Date
        Dim tmpDateStart As Date
        Dim tmpDateEnd As Date
        Dim Napojnice_with_Djelatnik_FilterObj As cls_preg_Racuni_NAPOJNICE_List

        Dim frm As frm_Djelatnik_NAPOJNICA_LISTA_RACUNI
        Try


            ' Tips are listed for the whole working day, from 00:00:00 to 23:59:59.
            nadnevakRada = mod_public_Get_NadnevakRada_From_DateTime(Now)

            'default for prikaz po djelatniku u listi napojnica
            Napojnice_with_Djelatnik_FilterObj = Nothing
            tmpDateStart = New Date(nadnevakRada.Year, nadnevakRada.Month, nadnevakRada.Day, 0, 0, 0)
            tmpDateEnd = New Date(nadnevakRada.Year, nadnevakRada.Month, nadnevakRada.Day, 23, 59, 59)

            ' The configuration decides whether the list is restricted to this employee's ID and
            ' name, or requested with ID -1 and an empty name.
            If varConfig_RAD_NAPOJNICE.var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO = Enum_RAD_NAPOJNICE.NAPOJNICE_DJELATNIK_DA Then
                Napojnice_with_Djelatnik_FilterObj = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NAPOJNICE(tmpDateStart, tmpDateEnd, in_DjelatnikObj.ID, in_DjelatnikObj.Naziv)
            Else
                Napojnice_with_Djelatnik_FilterObj = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NAPOJNICE(tmpDateStart, tmpDateEnd, -1, "")
            End If

            frm = New frm_Djelatnik_NAPOJNICA_LISTA_RACUNI
            frm.SetData(Napojnice_with_Djelatnik_FilterObj)
            frm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("23262218" & vbNewLine & ex.ToString())
        End Try
    End Sub

    'tvrtke
    Sub mod_StartOpt_StartOption_TVRTKE(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim TvrtkeListObj As cls_osn_TVRTKA_List
        Dim frm As frm_Osnovno_TVRTKE_List

        Try
            ' The companies list opens only if the employee settings allow it. The list query is
            ' called with -1.
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_TVRKTE Then
                TvrtkeListObj = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
                frm = New frm_Osnovno_TVRTKE_List
                frm.SetData(TvrtkeListObj)
                frm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200012" & vbNewLine & ex.ToString())
        End Try
    End Sub


    Sub mod_StartOpt_StartOption_OSOBE(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim ListObj As cls_osn_OSOBA_List
        Dim frm As frm_Osnovno_NARUCITELJI_List

        Try
            ' The persons option loads the NARUCITELJI list with -1 and shows it in the orderers
            ' list form, gated by the OSOBE flag.
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_OSOBE Then
                ListObj = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)
                frm = New frm_Osnovno_NARUCITELJI_List
                frm.SetData(ListObj)
                frm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200012" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the active-articles list if the ARTIKLI_CJENIK flag allows it. After the dialog
    ''' closes, it queries active articles again and stores that table in var_DTable_ARTIKLI, so the
    ''' lookup functions above search the reloaded rows, including any edits made in the dialog.
    ''' </summary>
    Sub mod_StartOpt_StartOption_ARTIKLI(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim ArtiklSearch As cls_osn_ARTIKAL_List
        Dim ArtiklListObj As cls_osn_ARTIKAL_List
        Dim frm As frm_Osnovno_ARTIKLI_List
        Try
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK Then
                ArtiklSearch = New cls_osn_ARTIKAL_List
                ArtiklSearch.Query_ar_is_active = Enum_Podatak_Active.AKTIVAN
                ArtiklListObj = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ArtiklSearch)
                frm = New frm_Osnovno_ARTIKLI_List

                ' The list opens with the empty main filter index and the "active articles"
                ' description text.
                ArtiklListObj.Filter_Main_Index = Enum_ListBox_Filter.ARTIKLI_LIST_FILTER_EMPTY
                ArtiklListObj.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_AKTIVNI_ARTIKLI
                frm.SetData(ArtiklListObj)
                frm.ShowDialog()

                Dim cjenikArtiklSearch As cls_osn_ARTIKAL_List
                cjenikArtiklSearch = New cls_osn_ARTIKAL_List
                cjenikArtiklSearch.Query_ar_is_active = Enum_Podatak_Active.AKTIVAN
                cjenikArtiklSearch = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(cjenikArtiklSearch)
                ' From here on, var_DTable_ARTIKLI holds exactly the active articles this query
                ' returned.
                var_DTable_ARTIKLI = cjenikArtiklSearch.Lista_DTable

            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200015" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the price-list editor over active articles, gated by the same ARTIKLI_CJENIK flag as
    ''' the articles list. On OK it reports how many articles had their price changed, taken from
    ''' the row count of articlesFor_IZMJENA_CIJENE_DTable. The message text depends on the
    ''' SKLADISTE_ZPC setting.
    ''' </summary>
    Sub mod_StartOpt_StartOption_CJENIK(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim ArtiklSearch As cls_osn_ARTIKAL_List
        Dim ArtiklListObj As cls_osn_ARTIKAL_List
        Dim frm As frm_Manag_CJENIK
        Try
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_ARTIKLI_CJENIK Then
                ArtiklSearch = New cls_osn_ARTIKAL_List
                ArtiklSearch.Query_ar_is_active = Enum_Podatak_Active.AKTIVAN
                ArtiklListObj = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ArtiklSearch)
                frm = New frm_Manag_CJENIK
                frm.SetData(ArtiklListObj)
                frm.ShowDialog()

                If frm.DialogResult = DialogResult.OK Then
                    If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC Then
                        ' The count is appended after the message text and followed by a period,
                        ' for example the message text, a space, "3" and ".".
                        Dim MsgFrm As New frm_Pub_MESSAGEBOX(str_frmARTIKLIlist_Info_PriceChanged_WithZPC & " " & frm.articlesFor_IZMJENA_CIJENE_DTable.Rows.Count & ".", Enum_MessageBox.MSG_INFO)
                        MsgFrm.ShowDialog()
                    Else
                        Dim MsgFrm As New frm_Pub_MESSAGEBOX(str_frmARTIKLIlist_Info_PriceChanged & " " & frm.articlesFor_IZMJENA_CIJENE_DTable.Rows.Count & ".", Enum_MessageBox.MSG_INFO)
                        MsgFrm.ShowDialog()
                    End If

                End If
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200015" & vbNewLine & ex.ToString())
        End Try
    End Sub

    Sub mod_StartOpt_StartOption_LISTA_POLOGA(ByVal in_DjelatnikSettings As cls_settings_djelatnik)
        Dim ListaPologaBojnika As cls_ser_DNEVNI_POLOG_List
        Dim ListaPologaBojnikaFrm As frm_Service_Info_DNEVNI_POLOG_List

        Try
            ' The daily deposit list is loaded and shown only when the DNEVNI_POLOG permission is
            ' set.
            If in_DjelatnikSettings.var_CONFIG_Djelatnik_OPTION_DNEVNI_POLOG Then
                'inicijalziacije i povuci podatke o pologu bojnika
                ListaPologaBojnika = var_DatabaseObject.DBase_Servis_Get_DNEVNI_POLOG_LIST

                ListaPologaBojnikaFrm = New frm_Service_Info_DNEVNI_POLOG_List

                ListaPologaBojnikaFrm.SetData(ListaPologaBojnika)
                ListaPologaBojnikaFrm.ShowDialog()
            Else
                Dim msgBox As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                msgBox.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200013" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Asks for an amount on the numeric keyboard and, unless the input was cancelled, opens the
    ''' change form with it.
    ''' </summary>
    Sub mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE()
        Dim OstatakNovca As Double

        Try

            ' The keyboard is opened with -1.0 as the first argument.
            OstatakNovca = mod_Input_INSERT_DOUBLE(-1.0, frm_keyboard_Msg_UNOS_VRIJEDNOSTI_RACUNA_ZA_OSTATAK, False)

            ' var_Enum_KEYBOARD_NR_CANCELED is the value the keyboard input returns when
            ' cancelled; any other value is passed on as the amount.
            If OstatakNovca <> var_Enum_KEYBOARD_NR_CANCELED Then
                mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE_WITH_VALUE(OstatakNovca)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200014" & vbNewLine & ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Shows the change form for the given amount. Errors are logged under the same code as the
    ''' caller.
    ''' </summary>
    Sub mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE_WITH_VALUE(ByVal in_value As Double)
        Dim frm As frm_Djelatnik_OSTATAK

        Try
            frm = New frm_Djelatnik_OSTATAK
            frm.SetData(in_value)
            frm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("23200014" & vbNewLine & ex.ToString())
        End Try
    End Sub
#End Region

End Module
