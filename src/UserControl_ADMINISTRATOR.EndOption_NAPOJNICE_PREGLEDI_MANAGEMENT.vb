' Shows the result screens for the administrator's report, review and management options. Every
' method but the first takes a result already left in the shared Param_Output field, casts it to
' the type its option expects, passes it to a form through SetData and shows that form modally.
' The daily-turnover-by-payment-and-tax option instead runs its own query behind a progress wait
' form and reads the result back from it. The discounts report and the start-time log also read
' the shared Param_Input_1 and Param_Input_2 fields as dates. Several management options call
' StartAction_BrojNefiskaliziranihRacuna on the main form after their dialog closes, and failures
' are rethrown with a per-method marker, except in two detail-list methods that store the error
' text in Current_BW_Error_String.
Partial Public Class UserControl_ADMINISTRATOR
    Inherits UserControl

    ''' <summary>
    ''' Unlike the other options here, this one runs the query itself. The date range goes into a
    ''' new request object, the wait form does the work, and the wait form then hands back either a
    ''' result object or an error text.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA_POREZIMA()
        Try
            Dim Milk As New cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi

            ' CDate throws when Param_Input_1 or Param_Input_2 cannot be read as a date. That
            ' exception is caught below and rethrown with this method's marker.
            Milk.Selected_Day_Start = CDate(Param_Input_1)
            Milk.Selected_Day_End = CDate(Param_Input_2)

            ' The wait form receives the operation enum, the database object, the message to show
            ' and the request object that carries the date range. ShowDialog blocks until the form
            ' closes.
            Dim WaitFORM As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA_POREZI, var_DatabaseObject, str_UC_Admin_WaitMsg_DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA_POREZI, Milk)
            WaitFORM.ShowDialog()
            ' Refresh and DoEvents let pending paint messages run, so this control repaints where
            ' the wait dialog covered it before the next dialog opens.
            Refresh()
            Application.DoEvents()

            ' An empty Var_ErrorDescription is the success signal. Any other text is shown to the
            ' user in an error message box, and no report form opens.
            If WaitFORM.Var_ErrorDescription = "" Then
                ' v_ResultObj is loosely typed, so it is cast back to the request type. A result
                ' of any other type makes CType throw into the Catch.
                Dim Ovca As cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi = CType(WaitFORM.v_ResultObj, cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi)

                Dim NextForm As New frm_Izvj_List_DNEVNI_PROMETI_Placanja_Porezi

                NextForm.SetData(Ovca)
                NextForm.ShowDialog()
            Else
                Dim NextForm As New frm_Pub_MESSAGEBOX(WaitFORM.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                NextForm.ShowDialog()
            End If

        Catch ex As Exception
            ' The new message is the marker text, a line break and the original message. The
            ' original exception's InnerException is passed on as the new inner exception. Most
            ' methods below end with this same pattern, each with its own marker.
            Throw New Exception("Throw...96856639" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_MJESECNI_PROMETI()
        Try
            ' Param_Output must already hold a cls_izvj_Rest_PRODAJA_PO_MJESECIMA. A value of
            ' another type makes CType throw, while Nothing passes the cast unchanged and reaches
            ' SetData.
            Dim Milk As cls_izvj_Rest_PRODAJA_PO_MJESECIMA = CType(Param_Output, cls_izvj_Rest_PRODAJA_PO_MJESECIMA)


            Dim NextForm As New frm_Izvj_Rest_PRODAJA_PO_MJESECIMA
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...555222339" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE()
        Try
            ' The daily and period tip reports use the same result type and the same form. Only
            ' the marker in the Catch tells the two methods apart.
            Dim Milk As cls_izvj_Fin_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_NAPOJNICE
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...567657439" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_NAPOJNICE_DJELATNIK()
        Try
            ' The per-employee tip reports, both daily and period, share
            ' cls_izvj_Fin_DJELATNIK_NAPOJNICE and frm_Izvj_Fin_NAPOJNICE_Djelatnik in the same
            ' way.
            Dim Milk As cls_izvj_Fin_DJELATNIK_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_DJELATNIK_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_NAPOJNICE_Djelatnik
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...567757439" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE()
        Try
            Dim Milk As cls_izvj_Fin_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_NAPOJNICE
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...567997439" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_NAPOJNICE_DJELATNIK()
        Try
            Dim Milk As cls_izvj_Fin_DJELATNIK_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_DJELATNIK_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_NAPOJNICE_Djelatnik
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...567687439" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE()
        Try
            ' Turnover-and-tips reports follow the same pairing. The daily and period methods both
            ' use cls_izvj_Fin_PROMET_I_NAPOJNICE with frm_Izvj_Fin_PROMET_I_NAPOJNICE.
            Dim Milk As cls_izvj_Fin_PROMET_I_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_PROMET_I_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_PROMET_I_NAPOJNICE
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...46346545633" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE()
        Try
            Dim Milk As cls_izvj_Fin_PROMET_I_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_PROMET_I_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_PROMET_I_NAPOJNICE
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...46346545634" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PROMET_I_NAPOJNICE_DJELATNIK()
        Try
            ' The per-employee turnover-and-tips variants, daily here and period below, both cast
            ' to cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE.
            Dim Milk As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_PROMET_I_NAPOJNICE_Djelatnik
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...467895877834" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PROMET_I_NAPOJNICE_DJELATNIK()
        Try
            Dim Milk As cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE = CType(Param_Output, cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE)

            Dim NextForm As New frm_Izvj_Fin_PROMET_I_NAPOJNICE_Djelatnik
            NextForm.SetData(Milk)
            NextForm.ShowDialog()


        Catch ex As Exception
            Throw New Exception("Throw...56798678934" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub EndOption_IZVJESCE_POPUSTI_FINANCIJSKO()
        Try
            ' Both dates are read before Param_Output is overwritten, and they become the report's
            ' query range.
            Dim Param_Date_1 As Date = CDate(Param_Input_1)
            Dim Param_Date_2 As Date = CDate(Param_Input_2)
            ' The tax table is captured from Param_Output before the call below replaces that
            ' field. This earlier table, not the new recap, is what goes to Milk.SetData.
            Dim Param_TAX_List As DataTable = CType(Param_Output, Data.DataTable)

            ' After this call Param_Output holds the tax recap for the same date range. Any later
            ' reader of the field sees that value instead of the table captured above.
            Param_Output = var_DatabaseObject.DBase_Izvjesca_Get_FINANCIJSKO_REKAPITULACIJA_POREZA(Param_Date_1, Param_Date_2)

            Dim Milk As New cls_izvj_Rest_POPUSTI_IZVJESTAJ

            ' The range is stored on the report object next to the table, so the form receives
            ' both through a single SetData call.
            Milk.Query_Date_Start = Param_Date_1
            Milk.Query_Date_End = Param_Date_2
            Milk.SetData(Param_TAX_List)

            Dim NextForm As New frm_Izvj_Rest_POPUSTI_IZVJESTAJ
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...555745339" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI()
        Try
            Dim Milk As cls_preg_Racuni_FISK_NEPOTPISANI_List = CType(Param_Output, cls_preg_Racuni_FISK_NEPOTPISANI_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Fiskalizacija
            ' frm_Pregledi_RACUN_List_Fiskalizacija serves three lists. The
            ' Enum_Racuni_FiskalList_Data value tells it which kind of list object it receives:
            ' NEPOTPISANI here, PARAGON and NAKNADNO_POTPISANI below.
            NextForm.SetData(Enum_Racuni_FiskalList_Data.NEPOTPISANI, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...437323300675" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI()
        Try
            Dim Milk As cls_preg_Racuni_FISK_PARAGON_List = CType(Param_Output, cls_preg_Racuni_FISK_PARAGON_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Fiskalizacija
            NextForm.SetData(Enum_Racuni_FiskalList_Data.PARAGON, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...437323300676" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_FISKALIZACIJA_NAKNADNO_DOSTAVLJENI_RACUNI()
        Try
            Dim Milk As cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List = CType(Param_Output, cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Fiskalizacija
            NextForm.SetData(Enum_Racuni_FiskalList_Data.NAKNADNO_POTPISANI, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...437323300677" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_SVI_RACUNI()
        Try
            Dim Milk As cls_preg_Racuni_MAIN = CType(Param_Output, cls_preg_Racuni_MAIN)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            ' frm_Pregledi_RACUN_List_Main is opened by seven options in this class. Each option
            ' passes its own Enum_Racuni_MailList_Data value together with the list type it casts
            ' Param_Output to: SVI with cls_preg_Racuni_MAIN, DNEVNO with the daily list, and so
            ' on.
            NextForm.SetData(Enum_Racuni_MailList_Data.SVI, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880041" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_SVI_RACUNI_ZA_DAN()
        Try
            Dim Milk As cls_preg_Racuni_DNEVNA_List = CType(Param_Output, cls_preg_Racuni_DNEVNA_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            NextForm.SetData(Enum_Racuni_MailList_Data.DNEVNO, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880042" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_POSEBNI_RACUNI()
        Try
            Dim Milk As cls_preg_Racuni_POSEBNA_List = CType(Param_Output, cls_preg_Racuni_POSEBNA_List)

            ' Special receipts go to their own form, which takes the list without any mode value.
            Dim NextForm As New frm_Pregledi_RACUN_List_Special
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...558899742" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub EndOption_PREGLEDI_RACUNI_ZA_TVRTKE()
        Try
            Dim Milk As cls_preg_Racuni_TVRTKE_List = CType(Param_Output, cls_preg_Racuni_TVRTKE_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            NextForm.SetData(Enum_Racuni_MailList_Data.TVRTKE, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880043" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_RACUNI_ZA_KRED_KARTICE()
        Try
            Dim Milk As cls_preg_Racuni_KARTICE_List = CType(Param_Output, cls_preg_Racuni_KARTICE_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            NextForm.SetData(Enum_Racuni_MailList_Data.KREDITNE_KARTICE, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880044" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_RACUNI_PO_NACINU_PLACANJA()
        Try
            Dim Milk As cls_preg_Racuni_VRSTA_PLACANJA_List = CType(Param_Output, cls_preg_Racuni_VRSTA_PLACANJA_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            NextForm.SetData(Enum_Racuni_MailList_Data.NACIN_PLACANJA, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880045" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_RACUNI_PO_POJEDINIM_TVRTKAMA()
        Try
            Dim Milk As cls_preg_Racuni_TVRTKA_List = CType(Param_Output, cls_preg_Racuni_TVRTKA_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            NextForm.SetData(Enum_Racuni_MailList_Data.POJEDINE_TVRTKE, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880046" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_STORNIRANI_RACUNI()
        Try
            Dim Milk As cls_preg_Racuni_STORNO_List = CType(Param_Output, cls_preg_Racuni_STORNO_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Main
            NextForm.SetData(Enum_Racuni_MailList_Data.STORNO, Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880047" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_LISTA_RACUNA_DETAIL()
        Try
            ' Three options open frm_Pregledi_RACUN_List_Detaljno with
            ' cls_preg_Racuni_DETALJNA_List. They differ only in how errors are reported: this one
            ' rethrows, and the time and number variants below do not.
            Dim Milk As cls_preg_Racuni_DETALJNA_List = CType(Param_Output, cls_preg_Racuni_DETALJNA_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Detaljno
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...558554142" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_PREGLEDI_LISTA_RACUNA_DETAIL_VRIJEME()

        Try
            Dim Milk As cls_preg_Racuni_DETALJNA_List = CType(Param_Output, cls_preg_Racuni_DETALJNA_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Detaljno
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            ' The error is not rethrown here. The full exception text goes through
            ' mod_public_Get_DBase_ErrorMessage and the result is left in Current_BW_Error_String,
            ' so the caller returns normally and must read that field to see the failure.
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try

    End Sub

    Public Sub EndOption_PREGLEDI_LISTA_RACUNA_DETAIL_BROJEVI()

        Try
            Dim Milk As cls_preg_Racuni_DETALJNA_List = CType(Param_Output, cls_preg_Racuni_DETALJNA_List)

            Dim NextForm As New frm_Pregledi_RACUN_List_Detaljno
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            ' The error is handled as in the time-based variant above: the text ends up in
            ' Current_BW_Error_String and nothing is thrown.
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try

    End Sub

    Public Sub EndOption_MANAGEMENT_FISKALIZACIJA_UNOS_PARAGON_BROJEVA()
        Try
            ' The paragon-number entry form takes a cls_preg_Racuni_PERIOD rather than a list. So
            ' do the two forms below for delivering selected receipts and selected tips.
            Dim Milk As cls_preg_Racuni_PERIOD = CType(Param_Output, cls_preg_Racuni_PERIOD)

            Dim NextForm As New frm_Manag_RACUN_Paragon_Broj
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...437324478675" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_RACUNA()
        Try
            Dim Milk As cls_preg_Racuni_FISK_NEPOTPISANI_List = CType(Param_Output, cls_preg_Racuni_FISK_NEPOTPISANI_List)

            Dim NextForm As New frm_Manag_RACUN_Dostava_Nepotpisanih
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            ' This call runs only after the dialog has closed, and only if nothing above threw,
            ' because it sits inside the Try. If it fails, the failure is wrapped like any other.
            memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

        Catch ex As Exception
            Throw New Exception("Throw...437323446675" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_POTPISANIH_RACUNA()
        Try
            Dim Milk As cls_preg_Racuni_PERIOD = CType(Param_Output, cls_preg_Racuni_PERIOD)

            Dim NextForm As New frm_Manag_RACUN_Dostava_Odabranih
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            ' This is the same main-form follow-up as in the unsigned-receipts option, made after
            ' this dialog closes.
            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...437323445675" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_NEPOTPISANIH_NAPOJNICA()
        Try
            ' Unsigned tips use their own list type and form, but they end with the same main-form
            ' call as the receipt options.
            Dim Milk As cls_preg_Napojnice_FISK_NEPOTPISANI_List = CType(Param_Output, cls_preg_Napojnice_FISK_NEPOTPISANI_List)

            Dim NextForm As New frm_Manag_NAPOJNICA_Dostava_Nepotpisanih
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...456765775" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_FISKALIZACIJA_DOSTAVA_ODABRANE_NAPOJNICE()
        Try
            Dim Milk As cls_preg_Racuni_PERIOD = CType(Param_Output, cls_preg_Racuni_PERIOD)

            Dim NextForm As New frm_Manag_NAPOJNICA_Dostava_Odabranih
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...8786785" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_RACUN_UREDIVANJE_STORNIRANJE()
        Try
            Dim Milk As cls_preg_Racuni_MAIN = CType(Param_Output, cls_preg_Racuni_MAIN)

            Dim NextForm As New frm_Manag_RACUN_List
            ' The same list form serves both receipt-editing options. The user index is
            ' ADMINISTRATOR in both, and only Enum_UredivanjeRacunaIndex differs: STORNIRANJE
            ' here, IZMJENA_PLACANJA below. Both properties are set before SetData and ShowDialog
            ' run.
            NextForm.Enum_UserIndex = Enum_USER_WORK_INDEX.ADMINISTRATOR
            NextForm.Enum_UredivanjeRacunaIndex = Enum_UREDIVANJE_RACUNA_INDEX.STORNIRANJE
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

        Catch ex As Exception
            Throw New Exception("Throw...55882052" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_RACUN_UREDIVANJE_IZMJENA_PLACANJA()
        Try
            Dim Milk As cls_preg_Racuni_MAIN = CType(Param_Output, cls_preg_Racuni_MAIN)

            Dim NextForm As New frm_Manag_RACUN_List
            NextForm.Enum_UserIndex = Enum_USER_WORK_INDEX.ADMINISTRATOR
            NextForm.Enum_UredivanjeRacunaIndex = Enum_UREDIVANJE_RACUNA_INDEX.IZMJENA_PLACANJA
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...55882053" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_E_RACUN_LISTA_BLUEPOS()
        Try
            ' The three e-racun options pass the same cls_preg_Racuni_FISK2 type to
            ' frm_Fisk2_RACUN_List and follow with the same main-form call. What each list holds
            ' depends only on the object left in Param_Output.
            Dim Milk As cls_preg_Racuni_FISK2 = CType(Param_Output, cls_preg_Racuni_FISK2)

            Dim NextForm As New frm_Fisk2_RACUN_List
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...556747757" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_E_RACUN_LISTA_CEKANJE()
        Try
            Dim Milk As cls_preg_Racuni_FISK2 = CType(Param_Output, cls_preg_Racuni_FISK2)

            Dim NextForm As New frm_Fisk2_RACUN_List
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...598687457" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_E_RACUN_LISTA_TRANSAKCIJSKI_RACUNI_ZA_TVRTKE()
        Try
            Dim Milk As cls_preg_Racuni_FISK2 = CType(Param_Output, cls_preg_Racuni_FISK2)

            Dim NextForm As New frm_Fisk2_RACUN_List
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

            Call memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
        Catch ex As Exception
            Throw New Exception("Throw...876856466456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_START_TIME_LOG()
        Try
            ' The view object is built here from the shared fields. The two inputs become the
            ' displayed date range, and Param_Output must hold a DataTable or the cast below
            ' throws.
            Dim BeKonj_Data As New cls_ser_POKRETANJE_PROGRAMA
            BeKonj_Data.Selected_Day_Start = CDate(Param_Input_1)
            BeKonj_Data.Selected_Day_End = CDate(Param_Input_2)
            BeKonj_Data.ResultDTable = CType(Param_Output, DataTable)
            ' ResultDView is the table's DefaultView, so sorting or filtering through it acts on
            ' that same table. If Param_Output was Nothing, this line throws a
            ' NullReferenceException, which the Catch wraps.
            BeKonj_Data.ResultDView = BeKonj_Data.ResultDTable.DefaultView

            Dim NextForm As New frm_Service_Info_POKRETANJE_PROGRAMA
            NextForm.SetData(BeKonj_Data)
            NextForm.ShowDialog()

        Catch ex As Exception

            Throw New Exception("Throw...558803211" & vbNewLine & ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub EndOption_MANAGEMENT_DNEVNI_POLOG()
        Try
            Dim Milk As cls_ser_DNEVNI_POLOG_List = CType(Param_Output, cls_ser_DNEVNI_POLOG_List)

            Dim NextForm As New frm_Service_Info_DNEVNI_POLOG_List
            NextForm.SetData(Milk)
            NextForm.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880077" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_PONUDE_WORK()
        Try
            Dim Milk As cls_man_PONUDA_List = CType(Param_Output, cls_man_PONUDA_List)

            ' The constructor receives False. frm_Manag_PONUDA_Izvj_List in the next method is a
            ' separate form for the same cls_man_PONUDA_List type.
            Dim NextForm As New frm_Manag_PONUDA_List(False)
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...5464653285" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_PONUDE_LISTA()
        Try
            Dim Milk As cls_man_PONUDA_List = CType(Param_Output, cls_man_PONUDA_List)

            Dim NextForm As New frm_Manag_PONUDA_Izvj_List
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...224533285" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_MANAGEMENT_PONUDE_ARTIKLI()
        Try
            ' The sold-articles report casts to cls_man_PONUDA_Izvj_Prodani_Artikli. If
            ' Param_Output holds a cls_man_PONUDA_List from the other offer options, the cast
            ' throws and the error is rethrown with this method's marker.
            Dim Milk As cls_man_PONUDA_Izvj_Prodani_Artikli = CType(Param_Output, cls_man_PONUDA_Izvj_Prodani_Artikli)

            Dim NextForm As New frm_Manag_PONUDA_Izvj_Artikli_Kolicine
            NextForm.SetData(Milk)
            NextForm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...7546463285" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
