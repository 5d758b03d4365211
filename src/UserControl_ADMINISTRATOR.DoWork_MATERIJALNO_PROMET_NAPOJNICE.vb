' Runs report queries as a set of argument-less work routines that exchange data with their caller
' only through shared members of the control: each reads its inputs from Param_Input_1 to
' Param_Input_4, calls one or more var_DatabaseObject report queries, and puts the result in
' Param_Output (and for one report also Param_Output_2). The caller must fill the input slots
' before starting a routine and read the output slots only after it ends. Any exception is caught
' inside the routine, and its text passes through mod_public_Get_DBase_ErrorMessage into
' Current_BW_Error_String. A caller checks that string rather than catching an exception.
Partial Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads Param_Input_1 and Param_Input_2 as the start and end of the period, and the grouped
    ''' query's result becomes Param_Output. Most routines below follow this same read, query and
    ''' store pattern.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            ' If a slot's value can't be converted to DateTime, the exception raised here goes to
            ' the Catch like a query failure, and the query isn't run.
            Dim DateTwo As DateTime = Param_Input_2

            ' Param_Output is assigned only when the query returns without throwing, so a failed
            ' run leaves it holding whatever an earlier run stored.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_GRUPAMA_ARTIKALA(DateOne, DateTwo)

        Catch ex As Exception

            ' On success this routine leaves Current_BW_Error_String untouched, so a message from
            ' an earlier failed run stays there unless the caller resets the string before
            ' starting.
            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Uses the query whose name ends in _POREZI, so this report's Param_Output has that query's
    ''' result type and not a plain category breakdown.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KATEGORIJAMA_POREZI(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Gives the same query that the combined cash-register report below stores in Param_Output_2,
    ''' for the same two dates.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Same date pair as the payment-type report, but through the query variant with the _POREZI
    ''' suffix.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA_POREZI(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Start and end dates come from Param_Input_1 and Param_Input_2, and the result goes to
    ''' Param_Output.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KASAMA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Fills both output slots from the same date range, so the caller gets two related results
    ''' from one run.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_KASAMA_PLACANJA(DateOne, DateTwo)
            ' The two queries run in sequence. If this second one throws, Param_Output already
            ' holds the new first result while Param_Output_2 keeps its earlier value, so the
            ' caller must check Current_BW_Error_String before using either slot.
            Param_Output_2 = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Daily form of the sold-articles report. It reads only Param_Input_1 and passes Nothing where
    ''' the period form passes Param_Input_2, using the same query method.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(DateOne, Nothing)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Param_Input_1 holds a cls_izvj_Mat_POSEBNO object, not a date. All selection criteria travel
    ''' inside that object.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE()

        Try

            'GET PARAMETERS
            Dim Class_izvj_Mat_POSEBNO As cls_izvj_Mat_POSEBNO = Param_Input_1

            ' The period routine further down makes this identical call, so any daily/period
            ' difference for this report has to be carried by the object in Param_Input_1.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_POSEBNO_IZVJESCE(Class_izvj_Mat_POSEBNO)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub


    ''' <summary>
    ''' Daily grouped report. The date comes from Param_Input_1, and Nothing is passed as the second
    ''' date, as in the other daily material reports.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPAMA(DateOne, Nothing)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Single-group daily report. Param_Input_2 is not used here; the group's ID comes from
    ''' Param_Input_3 and its code from Param_Input_4.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim PG_ID As Integer = Param_Input_3
            Dim PG_CODE As String = Param_Input_4

            ' The query takes the group ID and code before the dates, which is the reverse of the
            ' slot order. For example, Param_Input_3 = 5 and Param_Input_4 = "A1" with a day D
            ' give the call (5, "A1", D, Nothing).
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPI(PG_ID, PG_CODE, DateOne, Nothing)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Daily tax-group breakdown. It reads only Param_Input_1 and passes Nothing for the end date.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_PDV_GRUPAMA(DateOne, Nothing)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub


    ''' <summary>
    ''' Period counterpart of the daily sold-articles report. It is the same query, with
    ''' Param_Input_2 supplied instead of Nothing.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Identical to the daily special report, with the criteria object again taken from
    ''' Param_Input_1.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE()

        Try

            'GET PARAMETERS
            Dim Class_izvj_Mat_POSEBNO As cls_izvj_Mat_POSEBNO = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_POSEBNO_IZVJESCE(Class_izvj_Mat_POSEBNO)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub


    ''' <summary>
    ''' Period counterpart of the daily grouped report, passing both dates.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPAMA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Uses all four input slots: dates in 1 and 2, group ID in 3 and group code in 4. Slots 3 and
    ''' 4 must hold values convertible to Integer and String, or the Catch runs.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2
            Dim PG_ID As Integer = Param_Input_3
            Dim PG_CODE As String = Param_Input_4

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPI(PG_ID, PG_CODE, DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Period tax-group breakdown. It is the same query as the daily form, with a real end date.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_PDV_GRUPAMA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Incoming-invoice book for the date range in Param_Input_1 and Param_Input_2.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_KNJIGA_ULAZNIH_RACUNA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_KNJIGA_ULAZNIH_RACUNA_PERIOD(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Outgoing-invoice counterpart of the routine above, with the same inputs.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_KNJIGA_IZLAZNIH_RACUNA_PERIOD(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub


    ''' <summary>
    ''' Runs exactly the same query with the same arguments as the period sold-articles report. Any
    ''' ranking for the top list is therefore not done in this routine.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_TOP_LISTA_ARTIKALA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Hourly sales for the date range. The result type is whatever the query returns, stored
    ''' unchanged.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_PRODAJA_PO_SATIMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Besides the two dates, Param_Input_3 must hold a cls_osn_ARTIKAL_Item. That article is
    ''' passed first to the per-day query.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2
            Dim Item As cls_osn_ARTIKAL_Item = Param_Input_3

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_PRODAJA_ARTIKLA_O_DANIMA(Item, DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    Public Sub DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO()

        Try

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    Public Sub DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA()

        Try

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    Public Sub DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA()

        Try

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    Public Sub DoWork_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA()

        Try

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Reads no input slots. The monthly query takes no arguments, so any values left in
    ''' Param_Input_1 to Param_Input_4 have no effect.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_MJESECNI_PROMETI()

        Try

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_PROMET_PO_MJESCIMA()

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Returns the tax recapitulation query for the period.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_POPUSTI_FINANCIJSKO()

        Try

            'GET PARAMETERS
            Dim DateOne As DateTime = Param_Input_1
            Dim DateTwo As DateTime = Param_Input_2

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_REKAPITULACIJA_POREZA(DateOne, DateTwo)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Param_Input_1 holds a cls_izvj_Fin_NAPOJNICE. Only its SelectedDay is used, passed as both
    ''' start and end together with DNEVNO.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE()

        Try

            'GET PARAMETERS
            Dim Pass As cls_izvj_Fin_NAPOJNICE = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(Pass.SelectedDay, Pass.SelectedDay, Enum_Period_Type.DNEVNO)  'DATE IS SELECTED PERIOD

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Runs the full daily query first, then keeps only one employee's part. Param_Output receives
    ''' the filtered result, not the full cls_izvj_Fin_NAPOJNICE.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK()

        Try

            'GET PARAMETERS
            Dim Pass As cls_izvj_Fin_DJELATNIK_NAPOJNICE = Param_Input_1

            Dim DATA_Source As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(Pass.SelectedDay, Pass.SelectedDay, Enum_Period_Type.DNEVNO)
            ' If the query returned Nothing, calling the filter here raises a
            ' NullReferenceException, which the Catch turns into an error message.
            Param_Output = DATA_Source.Get_NAPOJNICE_By_Djelatnik_ID(Pass.DJELATNIK_ID, Pass.DJELATNIK_NAME)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Period form of the tips report. It passes SelectedDay_Start and SelectedDay_End with PERIOD
    ''' instead of SelectedDay twice with DNEVNO.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE()

        Try

            'GET PARAMETERS
            Dim Pass As cls_izvj_Fin_NAPOJNICE = Param_Input_1

            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(Pass.SelectedDay_Start, Pass.SelectedDay_End, Enum_Period_Type.PERIOD)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Same fetch-then-filter flow as the daily per-employee routine, over the start to end range
    ''' with PERIOD. Employee ID and name come from the cls_izvj_Fin_DJELATNIK_NAPOJNICE in
    ''' Param_Input_1.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK()

        Try

            'GET PARAMETERS
            Dim Pass As cls_izvj_Fin_DJELATNIK_NAPOJNICE = Param_Input_1

            Dim DATA_Source As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(Pass.SelectedDay_Start, Pass.SelectedDay_End, Enum_Period_Type.PERIOD)
            Param_Output = DATA_Source.Get_NAPOJNICE_By_Djelatnik_ID(Pass.DJELATNIK_ID, Pass.DJELATNIK_NAME)

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

    ''' <summary>
    ''' Builds a combined turnover-and-tips report for one day, from three separate query results
    ''' merged into a new cls_izvj_Fin_PROMET_I_NAPOJNICE.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE()

        Try

            'GET PARAMETERS
            Dim Param_Date As DateTime = Param_Input_1

            ' The first two queries take the day plus Nothing, like the other daily reports, while
            ' the tips query takes the day twice with DNEVNO.
            Dim F1 As cls_izvj_Fin_DJELATNICI_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(Param_Date, Nothing)
            Dim F2 As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(Param_Date, Nothing)
            Dim F3 As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(Param_Date, Param_Date, Enum_Period_Type.DNEVNO)

            Dim Data As New cls_izvj_Fin_PROMET_I_NAPOJNICE

            ' The three sources are handed over before any fill step runs. The three fills then
            ' run in the fixed order MAIN, DSet, DTable_FULL.
            Data.SetData_ALL(F1, F2, F3)

            Data.FILL_Promet_I_Napojnice_MAIN()
            Data.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
            Data.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()

            ' Assigned last, so Param_Output receives the object only after every query and fill
            ' step has succeeded. A failure anywhere leaves the previous output in place.
            Param_Output = Data

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub
    ''' <summary>
    ''' Period version of the combined report. The flow is the same, with both dates passed to all
    ''' three queries and PERIOD for the tips query.
    ''' </summary>
    Public Sub DoWork_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE()

        Try

            'GET PARAMETERS
            Dim Param_Date_1 As DateTime = Param_Input_1
            Dim Param_Date_2 As DateTime = Param_Input_2

            Dim F1 As cls_izvj_Fin_DJELATNICI_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_DJELATNICIMA_PLACANJA(Param_Date_1, Param_Date_2)
            Dim F2 As cls_izvj_Fin_VRSTE_PLACANJA = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_PO_VRSTAMA_PLACANJA(Param_Date_1, Param_Date_2)
            Dim F3 As cls_izvj_Fin_NAPOJNICE = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_NAPOJNICE(Param_Date_1, Param_Date_2, Enum_Period_Type.PERIOD)

            Dim Data As New cls_izvj_Fin_PROMET_I_NAPOJNICE

            Data.SetData_ALL(F1, F2, F3)

            Data.FILL_Promet_I_Napojnice_MAIN()
            Data.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DSet()
            Data.FILL_Promet_I_Napojnice_DJELATNICI_PLACANJA_DTable_FULL()

            Param_Output = Data

        Catch ex As Exception

            Current_BW_Error_String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)

        End Try

        'GET DATA
    End Sub

End Class
