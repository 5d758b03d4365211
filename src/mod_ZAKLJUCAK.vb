''' <summary>
''' Zakljucak racuna i ponude na blagajni (PC i touch). Blagajna predaje kopiju racuna s preracunatim
''' stavkama, ukupnim iznosima i rekapitulacijom poreza; ovdje se odabire nacin placanja, racun se
''' snima (Djelatnik_Insert_RACUN_ALL), fiskalizira, ispisuje i na displayu kupca prikazuje iznos.
''' Redoslijed je uvijek: snimanje, fiskalizacija, ispis.
''' </summary>
Public Module mod_ZAKLJUCAK

    ''' <summary>
    ''' Zajednicki opis odabranog zakljucka (vrsta placanja, vise placanja, paragon, unaprijed zadano
    ''' placanje). Blagajna ga resetira prije svakog zakljucka.
    ''' </summary>
    Public Pub_ZakljucakInfoObj As New cls_main_RACUN_Info

#Region "ZAKLJUCAK RACUNA"

    ''' <summary>
    ''' Zakljucuje racun. Vraca zakljuceni (snimljeni) racun s brojem, ili Nothing kad racun nije
    ''' zakljucen (prazan racun, odustajanje od odabira placanja, greska u porezima ili pri snimanju).
    ''' </summary>
    Public Function mod_Zakljucak_StartOption_ZAKLJUCAK_RACUNA(ByVal inRacunObj As cls_main_RACUN, ByVal In_ZakljucakInfoObj As cls_main_RACUN_Info) As cls_main_RACUN
        Try
            'prazan racun se ne zakljucuje
            If inRacunObj.StavkeRacunaDView.Count = 0 Then
                Dim MsgFrm As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                MsgFrm.ShowDialog()
                Return Nothing
            End If

            'display kupac - iznos za placanje
            DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, inRacunObj.Total_Ukupno.ToString("####,##0.00"))

            'nacin placanja
            If mod_Zakljucak_Set_PLACANJE(inRacunObj, In_ZakljucakInfoObj) = False Then Return Nothing

            'paragon - racun iz paragon bloka dostavlja se naknadno
            If In_ZakljucakInfoObj.Is_Paragon Then
                Dim tmpParagon As String = mod_Input_INSERT_TEXT("", 50, "Unesite broj paragon računa (broj računa/oznaka bloka).")
                If tmpParagon = str_SYS_KEYBOARD_CANCELED OrElse tmpParagon.Trim = "" Then Return Nothing
                inRacunObj.Fisk_fis_paragon_broj = tmpParagon.Trim
                inRacunObj.Fisk_naknadna_dostava = True
            End If

            'transakcijski racun - nadnevak isporuke i dospijeca
            If inRacunObj.Racun_Placanje_MainCategory_ID = 3 And varConfig_RAD_RACUNI.varConfig_TRANSAKCIJSKI_RACUN_ODABIR_DATUMA_DOSTAVE_DOSPIJECA Then
                Dim DatumFrm As New Frm_DATUM_DOSPIJECA_ISPORUKE
                DatumFrm.SetData(Now.Date, Now.Date)
                DatumFrm.ShowDialog()
                If DatumFrm.DialogResult <> DialogResult.OK Then Return Nothing
                inRacunObj.Nadnevak_Isporuka = DatumFrm.Current_NADNEVAK_ISPORUKE
                inRacunObj.Nadnevak_Dospijece = DatumFrm.Current_NADNEVAK_DOSPIJECA
            End If

            'podaci racuna
            Dim tmpNow As Date = Now
            'BELNERIO (custom\cust.txt v_Belnerio_OdabirNadnevkaRacun) - nadnevak racuna se odabire, vrijeme ostaje trenutno
            If mod_custom_BELNERIO_ODABIR_NADNEVKA_RACUN Then
                Dim DanFrm As New frm_Pub_SELECT_DAY
                DanFrm.Display_GUI()
                DanFrm.ShowDialog()
                If DanFrm.DialogResult <> DialogResult.OK Then Return Nothing
                tmpNow = DanFrm.var_SelectedDay.Date.Add(tmpNow.TimeOfDay)
            End If
            inRacunObj.Nadnevak_Vrijeme = New Date(tmpNow.Year, tmpNow.Month, tmpNow.Day, tmpNow.Hour, tmpNow.Minute, tmpNow.Second)
            inRacunObj.Nadnevak_Dan = mod_public_Get_NadnevakRada_From_DateTime(inRacunObj.Nadnevak_Vrijeme)
            inRacunObj.Kasa_ID = varConfig_KASA_INFO.Kasa_ID
            inRacunObj.Kasa_Name = varConfig_KASA_INFO.Kasa_Name
            inRacunObj.Fisk_ozn_pos_pros = varConfig_FISKALIZACIJA.v_PoslProstor
            inRacunObj.Fisk_ozn_nap_uredaja = varConfig_FISKALIZACIJA.v_NapUredaj
            inRacunObj.U_Sustavu_PDVa = varConfig_FISKALIZACIJA.v_U_Sustavu_PDV
            'oznaka nacina placanja za fiskalizaciju je kratko ime sustavskog placanja (G, K, T, O, C)
            inRacunObj.Fisk_fis_np = modDjelatnik_Get_SYS_PLACANJE_NAME_SHORT_BY_ID(inRacunObj.Racun_Placanje_MainCategory_ID)
            inRacunObj.Fisk_Type = mod_fiskalizacija_IS_RACUN_FOR_FISKALIZACIJA(inRacunObj)

            'provjera poreza prije snimanja
            If inRacunObj.Fisk_Type <> Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE Then
                Dim tmpGreska As String = inRacunObj.Fiskalizacija_Check_Errors()
                If tmpGreska <> "" Then
                    Dim MsgFrm As New frm_Pub_MESSAGEBOX(tmpGreska, Enum_MessageBox.MSG_ERROR)
                    MsgFrm.ShowDialog()
                    Return Nothing
                End If
            End If

            Return mod_Zakljucak_SNIMI_FISKALIZIRAJ_ISPISI(inRacunObj)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119780001" & vbNewLine & ex.ToString)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Snima gotov racun (sva polja placanja i fiskalizacije vec upisana), fiskalizira ga kad to tip
    ''' fiskalizacije trazi, ispisuje ga i vraca snimljeni racun. Greska u fiskalizaciji ne ponistava
    ''' racun: ostaje nepotpisan i dostavlja se naknadno.
    ''' </summary>
    Public Function mod_Zakljucak_SNIMI_FISKALIZIRAJ_ISPISI(ByVal inRacunObj As cls_main_RACUN) As cls_main_RACUN
        Dim tmpRacun As cls_main_RACUN

        '1. snimanje
        tmpRacun = var_DatabaseObject.DBase_Djelatnik_Insert_RACUN_ALL(inRacunObj)
        If tmpRacun.Racun_ID = -1 Then
            Throw New Exception("Račun nije snimljen!")
        End If
        mod_Zakljucak_Set_RACUN_LAST_ID_WATCHER(tmpRacun.Racun_ID)

        'racun je snimljen: greske od ovdje ne smiju vratiti racun na blagajnu (ponovni zakljucak bi ga udvostrucio)
        Try
            '2. fiskalizacija
            If tmpRacun.Fisk_Type = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 And varConfig_FISKALIZACIJA.v_UseFiskalizacija Then
                tmpRacun = mod_Zakljucak_FISKALIZACIJA_RACUNA(tmpRacun)
            End If
        Catch ex As Exception
            Dim ErrFrm As New frm_Pub_MESSAGEBOX_ERROR_FISKALIZACIJA(ex.Message)
            ErrFrm.ShowDialog()
            mod_log_ErrorFileWrite("2601119780007" & vbNewLine & ex.ToString)
        End Try

        '3. ispis
        mod_Zakljucak_ISPIS_RACUNA(tmpRacun)

        Try
            'display kupac - zakljuceni iznos
            DisplayKupacObj.DISPLAY_TEXT_UPDOWN2(str_PT_UK, tmpRacun.Racun_Full_Nr, tmpRacun.Total_Ukupno.ToString("####,##0.00"))
            'brojac nefiskaliziranih racuna
            memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119780008" & vbNewLine & ex.ToString)
        End Try

        Return tmpRacun
    End Function

    ''' <summary>
    ''' Salje snimljeni racun poreznoj upravi (frm_Pub_WAIT_FISKALIZACIJA_RACUNI, RACUN_SINGLE: zastitni kod,
    ''' potpis, slanje i zapis JIR-a u bazu). Demo licenca ne salje racune: racun dobiva zastitni kod
    ''' prezentacijskog moda (pocinje s X), pa se ispisuje kao nevaljan.
    ''' </summary>
    Private Function mod_Zakljucak_FISKALIZACIJA_RACUNA(ByVal inRacunObj As cls_main_RACUN) As cls_main_RACUN
        If varConfig_LICENCE_WORK.var_ADD_DEMO Then
            inRacunObj.Fisk_zastitni_kod = New String("X"c, 32)
            var_DatabaseObject.DBase_Djelatnik_Update_RACUN_FISKAL_ZKI(inRacunObj.Racun_ID, inRacunObj.Fisk_zastitni_kod)
            Return inRacunObj
        End If

        Dim FormWaitFiskal As New frm_Pub_WAIT_FISKALIZACIJA_RACUNI(varConfig_FISKALIZACIJA.v_HostName, Nothing, Enum_WebService_Info.RACUN_SINGLE, inRacunObj, varConfig_LICENCE_WORK.var_ADD_DEMO, var_DatabaseObject)
        FormWaitFiskal.ShowDialog()
        If FormWaitFiskal.var_ResultObject IsNot Nothing Then
            inRacunObj = FormWaitFiskal.var_ResultObject
        End If

        If FormWaitFiskal.Var_ErrorDescription <> "" Then
            Dim ErrFrm As New frm_Pub_MESSAGEBOX_ERROR_FISKALIZACIJA(FormWaitFiskal.Var_ErrorDescription)
            ErrFrm.ShowDialog()
        End If

        Return inRacunObj
    End Function

    ''' <summary>
    ''' Ispis zakljucenog racuna prema postavkama izgleda racuna: odabir ispisa, automatski A4 ispis ili
    ''' POS pisac (dvostruko kad je zadano). Ladica se otvara s POS ispisom; kad racun nije ispisan na
    ''' POS pisac, otvara se posebno.
    ''' </summary>
    Private Sub mod_Zakljucak_ISPIS_RACUNA(ByVal inRacunObj As cls_main_RACUN)
        Try
            Dim IsPOS As Boolean = False

            If varConfig_ALLOW_RACUN_PRINT Then
                Dim tmpIndex As Integer = 1
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_OPTIONS_ZA_RACUN Then
                    Dim PrintSelFrm As New frm_Pub_PRINT_SELECT
                    PrintSelFrm.ShowDialog()
                    tmpIndex = PrintSelFrm.v_Selected_Index
                ElseIf varConfig_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_AUTO_A4_RACUN Then
                    tmpIndex = 2
                End If

                Dim tmpFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_RACUN & " " & inRacunObj.Racun_Full_Nr
                Select Case tmpIndex
                    Case 1
                        Dim PrintObj As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                        PrintObj.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, inRacunObj, Nothing, Nothing)
                        If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_PRINT_RACUN_DUPLO Then
                            Dim PrintObj2 As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                            PrintObj2.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, inRacunObj, Nothing, Nothing)
                        End If
                        IsPOS = True
                    Case 2
                        Dim WaitFrm As New frm_Pub_WAIT_BW_MAIN
                        WaitFrm.enum_IndexDBAction = Enum_DB_Wait.PRINT_RACUN_A4
                        WaitFrm.ArgumentObj_1 = inRacunObj
                        WaitFrm.ShowDialog()
                    Case 3
                        mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, tmpFileName, inRacunObj)
                    Case 5
                        mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, tmpFileName, inRacunObj)
                End Select
            End If

            If IsPOS = False And varConfig_IZGLED_RACUNA.var_CONFIG_Printer_AUTO_LADICA Then
                Dim LadicaObj As New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
                LadicaObj.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119780002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Upisuje nacin placanja u racun prema odabranom zakljucku. Vraca False kad je djelatnik odustao.
    ''' </summary>
    Private Function mod_Zakljucak_Set_PLACANJE(ByVal inRacunObj As cls_main_RACUN, ByVal inInfo As cls_main_RACUN_Info) As Boolean
        Dim tmpTotal As Double = mod_public_ROUND_DOUBLE(inRacunObj.Total_Ukupno, 2)

        If inInfo.Is_Vise_Vrsta_Placanja Then
            Dim VisePlacanjaFrm As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA_VISE
            VisePlacanjaFrm.var_TOTAL = tmpTotal
            VisePlacanjaFrm.ShowDialog()
            If VisePlacanjaFrm.DialogResult <> DialogResult.OK Then Return False

            Dim tmpDT As DataTable = VisePlacanjaFrm.var_ResDTable
            Dim i As Integer
            For i = 0 To tmpDT.Rows.Count - 1
                Dim tmpID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(tmpDT.Rows(i).Item("Placanje_ID"))
                Dim tmpName As String = mod_convert_data_DB_To_APP_Get_TEXT(tmpDT.Rows(i).Item("Placanje_Name"))
                Dim tmpIznos As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(tmpDT.Rows(i).Item("Placanje_Total"))
                Select Case i
                    Case 0
                        inRacunObj.Racun_Placanje_1_ID = tmpID : inRacunObj.Racun_Placanje_1_Name = tmpName : inRacunObj.Racun_Placanje_1_IZNOS = tmpIznos
                        'glavno placanje racuna je prvo placanje
                        inRacunObj.Racun_Placanje_ID = tmpID
                        inRacunObj.Racun_Placanje_Name = tmpName
                        inRacunObj.Racun_Placanje_MainCategory_ID = mod_convert_data_DB_To_APP_Get_INTEGER(tmpDT.Rows(i).Item("Placanje_Cat_ID"))
                    Case 1
                        inRacunObj.Racun_Placanje_2_ID = tmpID : inRacunObj.Racun_Placanje_2_Name = tmpName : inRacunObj.Racun_Placanje_2_IZNOS = tmpIznos
                    Case 2
                        inRacunObj.Racun_Placanje_3_ID = tmpID : inRacunObj.Racun_Placanje_3_Name = tmpName : inRacunObj.Racun_Placanje_3_IZNOS = tmpIznos
                End Select
            Next
            If VisePlacanjaFrm.var_ResRincluded Then
                If mod_Zakljucak_Select_TVRTKA(inRacunObj) = False Then Return False
            End If
            Return True
        End If

        Dim tmpRow As DataRow = Nothing
        If inInfo.Predefined_Placanje_ID <> -1 Then
            'zakljucak gotovinom / karticom - placanje je zadano
            inRacunObj.Racun_Placanje_ID = inInfo.Predefined_Placanje_ID
            inRacunObj.Racun_Placanje_Name = inInfo.Predefined_Placanje_Name
            inRacunObj.Racun_Placanje_MainCategory_ID = inInfo.Predefined_Placanje_Category_ID
        ElseIf inInfo.Is_Vrsta_placanja Then
            Dim PlacanjaFrm As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA
            PlacanjaFrm.SetDataAndDisplay(var_DTable_NACINI_PLACANJA)
            PlacanjaFrm.ShowDialog()
            If PlacanjaFrm.DialogResult <> DialogResult.OK Or PlacanjaFrm.PaymentTypeRow Is Nothing Then Return False
            inRacunObj.Racun_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(PlacanjaFrm.PaymentTypeRow.Cells("np_id_pk").Value)
            inRacunObj.Racun_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(PlacanjaFrm.PaymentTypeRow.Cells("np_name").Value)
            inRacunObj.Racun_Placanje_MainCategory_ID = mod_convert_data_DB_To_APP_Get_INTEGER(PlacanjaFrm.PaymentTypeRow.Cells("np_category_fk").Value)
            If PlacanjaFrm.Var_R1_TVRTKA_included Then
                If mod_Zakljucak_Select_TVRTKA(inRacunObj) = False Then Return False
            ElseIf PlacanjaFrm.Var_R1_OSOBA_included Then
                If mod_Zakljucak_Select_OSOBA(inRacunObj) = False Then Return False
            End If
        Else
            'brzi zakljucak - gotovina, a racun s iznosom 0 placanje OSTALO
            If tmpTotal = 0 Then tmpRow = modDjelatnik_Get_NACIN_PLACANJA_OSTALO_Row()
            If tmpRow Is Nothing Then tmpRow = modDjelatnik_Get_NACIN_PLACANJA_By_MainCategory_ID(Enum_Payment_Method_Category_ID.VALUTA_GOTOVINA)
            If tmpRow Is Nothing Then
                Dim MsgFrm As New frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Nije definiran ni jednan način plaćanja kategorije GOTOVINA u Blue POS sustavu!", Enum_MessageBox.MSG_ERROR)
                MsgFrm.ShowDialog()
                Return False
            End If
            inRacunObj.Racun_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(tmpRow.Item("np_id_pk"))
            inRacunObj.Racun_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(tmpRow.Item("np_name"))
            inRacunObj.Racun_Placanje_MainCategory_ID = mod_convert_data_DB_To_APP_Get_INTEGER(tmpRow.Item("np_category_fk"))
        End If

        'jedno placanje - cijeli iznos
        inRacunObj.Racun_Placanje_1_ID = inRacunObj.Racun_Placanje_ID
        inRacunObj.Racun_Placanje_1_Name = inRacunObj.Racun_Placanje_Name
        inRacunObj.Racun_Placanje_1_IZNOS = tmpTotal
        Return True
    End Function

    ''' <summary>
    ''' R1 racun: tvrtka kupca iz liste tvrtki. Vraca False kad djelatnik odustane.
    ''' </summary>
    Private Function mod_Zakljucak_Select_TVRTKA(ByVal inRacunObj As cls_main_RACUN) As Boolean
        Dim TvrtkeList As cls_osn_TVRTKA_List = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
        Dim SelFrm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
        SelFrm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.TVRTKE
        SelFrm.SetData(TvrtkeList.Lista_DView)
        SelFrm.ShowDialog()
        If SelFrm.DialogResult <> DialogResult.OK Then Return False

        With SelFrm.sel_Row
            inRacunObj.Racun_Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("tv_id_pk").Value)
            inRacunObj.Racun_Tvrtka_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_ime").Value)
            inRacunObj.Racun_Tvrtka_Address_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_adresa").Value)
            inRacunObj.Racun_Tvrtka_Address_Number = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_adresa_broj").Value)
            inRacunObj.Racun_Tvrtka_Mjesto_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_mjesto").Value)
            inRacunObj.Racun_Tvrtka_Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_mjesto_postanski_broj").Value)
            inRacunObj.Racun_Tvrtka_Drzava = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_state").Value)
            inRacunObj.Racun_Tvrtka_MB = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_maticni_broj").Value)
            inRacunObj.Racun_Tvrtka_OIB = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_oib").Value)
            inRacunObj.Racun_Tvrtka_Sifra = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_sifra").Value)
            inRacunObj.Racun_Tvrtka_Porezni_Broj = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_porezni_broj").Value)
            inRacunObj.Racun_Tvrtka_Email = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_email").Value)
            inRacunObj.Racun_Tvrtka_Kontakt_Osoba = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_kontakt_osoba").Value)
        End With
        Return True
    End Function

    ''' <summary>
    ''' R1 racun na osobu (narucitelja). Vraca False kad djelatnik odustane.
    ''' </summary>
    Private Function mod_Zakljucak_Select_OSOBA(ByVal inRacunObj As cls_main_RACUN) As Boolean
        Dim OsobeList As cls_osn_OSOBA_List = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)
        Dim SelFrm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
        SelFrm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.NARUCITELJI
        SelFrm.SetData(OsobeList.Lista_DView)
        SelFrm.ShowDialog()
        If SelFrm.DialogResult <> DialogResult.OK Then Return False

        With SelFrm.sel_Row
            inRacunObj.Racun_Narucitelj_ID = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("na_id_pk").Value)
            inRacunObj.Racun_Narucitelj_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_ime").Value)
            inRacunObj.Racun_Narucitelj_Adresa = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_kucna_adresa").Value)
            inRacunObj.Racun_Narucitelj_Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_mjesto").Value)
            inRacunObj.Racun_Narucitelj_OIB = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_oib").Value)
            inRacunObj.Racun_Narucitelj_Napomena = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_biljeska").Value)
        End With
        Return True
    End Function

    ''' <summary>
    ''' Nakon zakljucka: s automatskom prijavom djelatnik ostaje prijavljen i dobiva novi prazan racun,
    ''' inace se vraca prijava.
    ''' </summary>
    Public Sub mod_Zakljucak_RACUN_AUTO_LOGIN(ByVal inRacunObj As cls_main_RACUN)
        Try
            If varConfig_RAD_OSNOVNO.varConfig_DJELATNIK_AUTOLOGIN Then
                Dim NewRacun As New cls_main_RACUN
                NewRacun.Djelatnik_ID = inRacunObj.Djelatnik_ID
                NewRacun.Djelatnik_Name = inRacunObj.Djelatnik_Name
                NewRacun.Djelatnik_OIB = inRacunObj.Djelatnik_OIB
                NewRacun.Djelatnik_Oznaka = inRacunObj.Djelatnik_Oznaka
                NewRacun.Djelatnik_Status = inRacunObj.Djelatnik_Status
                memfrm_frmMain.UC_BPOS_START___DJELATNIK(NewRacun)
            Else
                memfrm_frmMain.UC_BPOS_START___M_A_I_N()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119780003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "ZAKLJUCAK PONUDE"

    ''' <summary>
    ''' Sprema stavke racuna kao novu ponudu (frm_Manag_PONUDA_Item, novi zapis). Kad je ponuda
    ''' snimljena, racun je gotov kao i nakon zakljucka racuna.
    ''' </summary>
    Public Sub mod_Zakljucak_StartOption_ZAKLJUCAK_PONUDA(ByVal inRacunObj As cls_main_RACUN)
        Try
            Dim tmpRacun As cls_main_RACUN = inRacunObj.Get_Racun_Copy()
            If tmpRacun.StavkeRacunaDView.Count = 0 Then
                Dim MsgFrm As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
                MsgFrm.ShowDialog()
                Exit Sub
            End If
            tmpRacun.Recalculate_STAVKE()
            tmpRacun.Recalculate_TOTALS_BY_ARTIKLI()

            Dim PonudaObj As cls_man_PONUDA_Item = mod_object_to_object_Get_PONUDA_From_RACUN(tmpRacun)
            Dim PonudaFrm As New frm_Manag_PONUDA_Item(Enum_DialogMode.VIEW_NEW)
            PonudaFrm.SetData(PonudaObj)
            PonudaFrm.ShowDialog()

            If PonudaFrm.DialogResult = DialogResult.OK Then
                mod_Zakljucak_RACUN_AUTO_LOGIN(inRacunObj)
            End If
        Catch ex As Exception
            Dim MsgFrm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgFrm.ShowDialog()
            mod_log_ErrorFileWrite("2601119780004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "RACUN LAST ID WATCHER"

    ''' <summary>
    ''' Pamti ID zadnjeg i predzadnjeg snimljenog racuna (varConfig_RACUN_LAST_ID_WATCHER).
    ''' </summary>
    Private Sub mod_Zakljucak_Set_RACUN_LAST_ID_WATCHER(ByVal inRacunID As Integer)
        Try
            varConfig_RACUN_LAST_ID_WATCHER.var_CONFIG_Racun_ID_PREVIOUS = varConfig_RACUN_LAST_ID_WATCHER.var_CONFIG_Racun_ID_CURRENT
            varConfig_RACUN_LAST_ID_WATCHER.var_CONFIG_Racun_ID_CURRENT = inRacunID
            modFile_SaveObject_Serialized(varConfig_RACUN_LAST_ID_WATCHER, app_directory & "\" & str_CONFIG_FILE_NAME_Racun_Racun_Last_ID_Watcher)
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119780005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nova poslovna godina pocinje s novom bazom, pa brojaci krecu od nule.
    ''' </summary>
    Public Sub mod_Zakljucak_Reset_RACUN_LAST_ID_WATCHER()
        Try
            varConfig_RACUN_LAST_ID_WATCHER = Init_Config_Default_RACUN_LAST_ID_WATCHER()
            modFile_SaveObject_Serialized(varConfig_RACUN_LAST_ID_WATCHER, app_directory & "\" & str_CONFIG_FILE_NAME_Racun_Racun_Last_ID_Watcher)
        Catch ex As Exception
            mod_log_ErrorFileWrite("2601119780006" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "OSTATAK"

    ''' <summary>
    ''' Ostatak za vracanje kupcu na dvije decimale (primljeno - iznos racuna).
    ''' </summary>
    Public Function mod_Zakljucak_Get_OSTATAK(ByVal in_IznosRacuna As Double, ByVal in_Primljeno As Double) As Double
        Return mod_public_ROUND_DOUBLE(in_Primljeno - in_IznosRacuna, 2)
    End Function

#End Region

End Module
