' Background-style worker routines that run report and list queries against var_DatabaseObject
' without taking arguments or returning values. Each routine reads its inputs from the shared
' Param_Input_1..Param_Input_4 fields and writes its result to Param_Output. On any exception it
' stores a formatted message in Current_BW_Error_String instead of throwing. So the caller must
' fill the Param_Input fields before invoking a routine, and check the error string before
' trusting Param_Output. The two financial routines build a combined turnover-and-tips object from
' three database results and extract one employee's share, while the rest mostly pass inputs
' straight through to a single database call.
Imports BluePOSM.mod_CONSTANTS

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

#Region "   IZVJESCE  FINANCIJSKO  "
    ''' <summary>
    ''' Daily variant: Param_Input_1 is the day, Param_Input_2 the employee ID and Param_Input_3
    ''' that employee's code. The assignments convert whatever the caller stored, so a value of the
    ''' wrong kind throws here and ends up in the catch block.
    ''' </summary>
    Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK()
        Try
            Dim var_Datum As Date = Param_Input_1
            Dim var_DjelatnikPlacanja_ID As Integer = Param_Input_2
            Dim var_DjelatnikPlacanja_Code As String = Param_Input_3
            ' Passes Nothing where the period variant passes an end date, so this call and the
            ' next ask for a single day's data rather than a range.
            Dim cls_IzvjFin_DjelatnikPlacanja_Obj As cls_izvj_Fin_DJELATNICI_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(var_Datum, Nothing)
            Dim cls_IzvjFin_VrstaPlacanja_Obj As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(var_Datum, Nothing)
            ' The tips query takes the same date as both bounds and is marked DNEVNO, matching the
            ' single-day requests above.
            Dim cls_IzvjFin_Napojnice_Obj As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(var_Datum, var_Datum, Enum_Period_Type.DNEVNO)

            Dim PROMET_I_NAPOJNICE_Obj As New cls_izvj_Fin_PROMET_I_NAPOJNICE
            ' SetData_ALL hands the three raw results to the combined object. The fill steps then
            ' run in the order MAIN, DSet, DTable_FULL, and the per-employee lookup comes last on
            ' the filled object. Both financial routines use this same sequence.
            PROMET_I_NAPOJNICE_Obj.SetData_ALL(cls_IzvjFin_DjelatnikPlacanja_Obj, cls_IzvjFin_VrstaPlacanja_Obj, cls_IzvjFin_Napojnice_Obj)
            PROMET_I_NAPOJNICE_Obj.FILL_Promet_I_Napojnice_MAIN()
            PROMET_I_NAPOJNICE_Obj.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
            PROMET_I_NAPOJNICE_Obj.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()
            ' The lookup takes both the ID and the code; the resulting per-employee object is the
            ' whole output of the routine.
            Dim cls_PromNaj_DJELATNIK_OBJ As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE = PROMET_I_NAPOJNICE_Obj.Get_Promet_Napojnice_By_Djelatnik_ID(var_DjelatnikPlacanja_ID, var_DjelatnikPlacanja_Code)
            Param_Output = cls_PromNaj_DJELATNIK_OBJ

        Catch ex As Exception
            ' Param_Output is not touched on failure, so it still holds whatever an earlier
            ' routine left there. The error string is the only signal that this run failed.
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Period variant of the routine above: Param_Input_1 and Param_Input_2 are the start and end
    ''' dates, so the employee ID and code move to Param_Input_3 and Param_Input_4.
    ''' </summary>
    Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK()
        Try
            Dim var_DatumOD As Date = Param_Input_1
            Dim var_DatumDO As Date = Param_Input_2
            Dim var_DjelatnikPlacanja_ID As Integer = Param_Input_3
            Dim var_DjelatnikPlacanja_Code As String = Param_Input_4
            Dim cls_IzvjFin_DjelatnikPlacanja_Obj As cls_izvj_Fin_DJELATNICI_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(var_DatumOD, var_DatumDO)
            Dim cls_IzvjFin_VrstaPlacanja_Obj As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(var_DatumOD, var_DatumDO)
            ' Passes the full range with the PERIOD type, where the daily routine passes one date
            ' twice with DNEVNO.
            Dim cls_IzvjFin_Napojnice_Obj As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(var_DatumOD, var_DatumDO, Enum_Period_Type.PERIOD)

            Dim PROMET_I_NAPOJNICE_Obj As New cls_izvj_Fin_PROMET_I_NAPOJNICE
            PROMET_I_NAPOJNICE_Obj.SetData_ALL(cls_IzvjFin_DjelatnikPlacanja_Obj, cls_IzvjFin_VrstaPlacanja_Obj, cls_IzvjFin_Napojnice_Obj)
            PROMET_I_NAPOJNICE_Obj.FILL_Promet_I_Napojnice_MAIN()
            PROMET_I_NAPOJNICE_Obj.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
            PROMET_I_NAPOJNICE_Obj.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()
            Dim cls_PromNaj_DJELATNIK_OBJ As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE = PROMET_I_NAPOJNICE_Obj.Get_Promet_Napojnice_By_Djelatnik_ID(var_DjelatnikPlacanja_ID, var_DjelatnikPlacanja_Code)
            Param_Output = cls_PromNaj_DJELATNIK_OBJ

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

#End Region

#Region "   PREGLEDI WORK   "
    ''' <summary>
    ''' Most routines in this region read a start and end date from Param_Input_1 and Param_Input_2
    ''' and return the database call's result unchanged as Param_Output.
    ''' </summary>
    Sub DoWork_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            ' The same unsigned-receipts query is also used by
            ' DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA, so changing it affects
            ' both screens.
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PARAGON(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NAKNADNO_DOSTAVLJENI(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_SVI_RACUNI()
        Try
            ' Takes no inputs; any Param_Input values left from an earlier call are ignored.
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_SVI_RACUNI_ZA_DAN()
        Try
            ' Only a single date is read here; Param_Input_2 is not used.
            Dim var_Datum As Date = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DNEVNO(var_Datum)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_POSEBNI_RACUNI()
        Try
            ' The query object is built by the caller and forwarded as is, so its filter fields
            ' decide the result.
            Dim qObj As cls_preg_Racuni_POSEBNA_Query = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_POSEBNO(qObj)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_RACUNI_ZA_TVRTKE()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_TVRTKE(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_RACUNI_ZA_KRED_KARTICE()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_KARTICE(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_RACUNI_PO_NACINU_PLACANJA()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Dim NacinPlacanjaID As Integer = Param_Input_3
            Dim NacinPlacanjaCODE As String = Param_Input_4
            ' Both the payment-type ID and its code are forwarded together with the date range.
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_PAYTYPE(datumOD, datumDO, NacinPlacanjaID, NacinPlacanjaCODE)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            ' Param_Input_3 carries a whole company item rather than an ID.
            Dim TvrtkaOBJ As cls_osn_TVRTKA_Item = Param_Input_3
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_BY_TVRTKA(datumOD, datumDO, TvrtkaOBJ)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_STORNIRANI_RACUNI()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_STORNO(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_LISTA_RACUNA_DETAIL()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO_VRIJEME(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI()
        Try
            ' Unlike its neighbours, this routine reads integer receipt numbers from Param_Input_1
            ' and Param_Input_2 instead of dates.
            Dim ID_OD As Integer = Param_Input_1
            Dim ID_DO As Integer = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO_BROJEVI(ID_OD, ID_DO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

#End Region

#Region "   MANAGEMENT    WORK    "

    ''' <summary>
    ''' Several management routines here issue the same PERIOD query over the chosen date range.
    ''' What each screen then does with the rows is decided by its caller, not here.
    ''' </summary>
    Sub DoWork_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PERIOD(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            ' Same query as DoWork_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI.
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_POTPISANIH_RACUNA()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PERIOD(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NEPOTPISANI_NAPOJNICE(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2
            ' Uses the general PERIOD query rather than the tips-specific query used by the
            ' routine above.
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_PERIOD(datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE()
        Try
            ' Both receipt-editing routines load every receipt header with no inputs, exactly like
            ' DoWork_PREGLEDI_SVI_RACUNI.
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA()
        Try
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_E_RACUN_LISTA_BLUEPOS()
        Try
            Dim qQuery As cls_preg_Racuni_FISK2
            ' Param_Input_1 must hold a cls_preg_Racuni_FISK2 query object; the next two routines
            ' share this input shape.
            qQuery = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(qQuery)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub
    Sub DoWork_MANAGEMENT_E_RACUN_LISTA_CEKANJE()
        Try
            Dim qQuery As cls_preg_Racuni_FISK2
            qQuery = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(qQuery)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_E_RACUN_LISTA_TRANSAKCIJSKI_RACUNI_ZA_TVRTKE()
        Try
            Dim qQuery As cls_preg_Racuni_FISK2
            qQuery = Param_Input_1

            ' The result of the database call replaces the query variable. The code then treats it
            ' as a cls_preg_Racuni_FISK2 that carries the loaded ListaRacuna_DTable.
            qQuery = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(qQuery)
            For Each row As DataRow In qQuery.ListaRacuna_DTable.Rows
                ' Any status other than POSLANO or IZUZETO is cleared to DBNull, while rows
                ' holding either of those two values keep them. Because the test uses And rather
                ' than AndAlso, both comparisons run for every row.
                If mod_convert_data_DB_To_APP_Get_TEXT(row("rz_fis2_status_bpos")) <> "POSLANO" And
                    mod_convert_data_DB_To_APP_Get_TEXT(row("rz_fis2_status_bpos")) <> "IZUZETO" Then
                    ' This changes the loaded table in memory only; nothing here writes it back to
                    ' the database.
                    row("rz_fis2_status_bpos") = DBNull.Value
                End If
            Next
            ' Rebinds the view property to the table's DefaultView after the status edits, so
            ' whatever displays ListaRacuna_DView sees the cleared values.
            qQuery.ListaRacuna_DView = qQuery.ListaRacuna_DTable.DefaultView

            Param_Output = qQuery
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub
    Sub DoWork_MANAGEMENT_START_TIME_LOG()
        Try
            Dim datumOD As Date = Param_Input_1
            Dim datumDO As Date = Param_Input_2

            ' The start log is limited to the register in varConfig_KASA_INFO.Kasa_ID, so results
            ' depend on the local configuration as well as the two input dates.
            Param_Output = var_DatabaseObject.DBase_Management_Get_START_LOG(varConfig_KASA_INFO.Kasa_ID, datumOD, datumDO)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub
    Sub DoWork_MANAGEMENT_DNEVNI_POLOG()
        Try
            ' Takes no inputs and has no date filter.
            Param_Output = var_DatabaseObject.DBase_Servis_Get_DNEVNI_POLOG_LIST()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub
    Sub DoWork_MANAGEMENT_PONUDE_WORK()
        Try
            ' Builds its own query and ignores Param_Input. The fixed bounds from 2000-01-01 to
            ' 2100-01-01 mean only records dated inside that span are returned.
            Dim qQuery As New cls_preg_Racuni_POSEBNA_Query
            qQuery.var_UseTime_Start = New Date(2000, 1, 1)
            qQuery.var_UseTime_End = New Date(2100, 1, 1)
            Dim ListObj As New cls_man_PONUDA_List
            ' The query is wrapped in a cls_man_PONUDA_List, which is what the offers call expects
            ' instead of a bare query.
            ListObj.QueryObj = qQuery

            Param_Output = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(ListObj)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub
    Sub DoWork_MANAGEMENT_PONUDE_LISTA()
        Try
            ' Same offers list as the routine above, but with the caller's query object, so the
            ' date bounds and other filters come from outside.
            Dim qQuery As cls_preg_Racuni_POSEBNA_Query = Param_Input_1

            Dim ListObj As New cls_man_PONUDA_List
            ListObj.QueryObj = qQuery

            Param_Output = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(ListObj)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    Sub DoWork_MANAGEMENT_PONUDE_ARTIKLI()
        Try
            Dim qQuery As cls_preg_Racuni_POSEBNA_Query = Param_Input_1

            ' The same query shape is wrapped in a different list type for the sold-articles
            ' report.
            Dim ListObj As New cls_man_PONUDA_Izvj_Prodani_Artikli
            ListObj.QueryObj = qQuery

            Param_Output = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_PRODANI_ARTIKLI(ListObj)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub

    'MANAGEMENT    NAPOJNICE 

    Sub DoWork_MANAGEMENT_NAPOJNICE_IZDAVANJE()
        ' Reads no inputs. It passes the same fixed 2000-2100 range as the offers routine, plus
        ' the literals -1 and an empty string for the last two arguments, so callers cannot narrow
        ' this list.
        Try
            Param_Output = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_NAPOJNICE(New Date(2000, 1, 1), New Date(2100, 1, 1), -1, "")
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString())
        End Try
    End Sub
#End Region

End Class
