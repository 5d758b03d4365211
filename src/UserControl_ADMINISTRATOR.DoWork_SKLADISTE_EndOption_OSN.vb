' Runs the database reads behind the administrator menu entries, then opens the list forms that
' show the results. Each DoWork method reads its arguments from the shared fields Param_Input_1 to
' Param_Input_5 and calls var_DatabaseObject. It stores the result in Param_Output, or in
' Param_Input_3 for the material, RUC and stock-detail article lookups. DoWork methods catch every
' exception in their body and turn it into text in Current_BW_Error_String, including a failed
' cast of an input. The EndOption methods run after Param_Output has been filled, cast it to the
' type they expect and show a modal form, so the request that filled it must be the one that
' matches the form; they rethrow failures wrapped with a fixed code string.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports BarcodeControl
Imports System.Math

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    'Background worker for DATABASE REQUESTS

    ' OSNOVNO -> CJENIK
    Public Sub DoWork_MANAGEMENT_CJENIK()
        ' Only active articles are requested, and the returned list object is passed to
        ' Param_Output unchanged for the caller to read.
        Try
            ' FORM LOAD
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            obj_Artikal_List.Query_ar_is_active = 1
            Param_Output = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)

        Catch ex As Exception
            ' mod_public_Get_DBase_ErrorMessage receives the full ex.ToString text, stack trace
            ' included, and its result is what the caller sees; Param_Output is not assigned on
            ' this path, so it keeps whatever an earlier request left there.
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' OSNOVNO -> NALJEPNICE ISPIS
    Public Sub DoWork_MANAGEMENT_NALJEPNICE_ISPIS()
        ' Same active-article request as DoWork_MANAGEMENT_CJENIK, so both screens get identical
        ' data.
        Try
            ' FORM LOAD
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            obj_Artikal_List.Query_ar_is_active = 1
            Param_Output = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> PRIMKE UPIS
    Public Sub DoWork_SKLADISTE_PRIMKE_UPIS()
        Try
            ' Takes no inputs; whatever the INIT query returns is passed through as is.
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_INIT()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> PRIMKE
    Public Sub DoWork_SKLADISTE_PRIMKE()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)
            Dim param_Dobavljac_ID As Integer = CType(Param_Input_4, Integer)
            Dim param_Dobavljac_Name As String = CType(Param_Input_5, String)
            Dim param_Is_All As Boolean = CType(Param_Input_3, Boolean)

            'DATA GET -> QUERY OBJECT
            Dim query As New cls_sklad_PRIMKA_Query
            query.DateStart = param_General_Start
            query.DateEnd = param_General_End
            query.Is_All = param_Is_All
            query.Dobavljac_ID = param_Dobavljac_ID
            query.Dobavljac_Name = param_Dobavljac_Name
            query.Broj = ""

            ' All filters travel in one cls_sklad_PRIMKA_Query object, while the IZDATNICE,
            ' INVENTURE and ZPC lists take the range and flag as separate arguments.
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_PRIMKE_LIST(query)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> IZDATNICE UPIS
    Public Sub DoWork_SKLADISTE_IZDATNICE_UPIS()
        Try
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICA_INIT()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> IZDATNICE
    Public Sub DoWork_SKLADISTE_IZDATNICE()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)
            ' Slot 3 holds the Boolean flag here, the same slot PRIMKE uses for Is_All.
            Dim param_Is_All As Boolean = CType(Param_Input_3, Boolean)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICE_LIST(param_General_Start, param_General_End, param_Is_All)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> INVENTURE
    Public Sub DoWork_SKLADISTE_INVENTURE()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)
            ' Same three-slot pattern as DoWork_SKLADISTE_IZDATNICE, with the date range in slots
            ' 1 and 2 and the flag in slot 3.
            Dim param_Is_All As Boolean = CType(Param_Input_3, Boolean)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_LIST(param_General_Start, param_General_End, param_Is_All)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> INVENTURE UPIS
    Public Sub DoWork_SKLADISTE_INVENTURE_UPIS()
        Try
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_INIT()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> KARTICA ARTIKLA
    Public Sub DoWork_SKLADISTE_KARTICA_ARTIKLA()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)
            ' Slot 3 must hold a cls_osn_ARTIKAL_Item, and only its id is sent to the query; if
            ' the slot is Nothing, reading .id raises NullReferenceException, which ends up in
            ' Current_BW_Error_String.
            Dim param_Article_Obj As cls_osn_ARTIKAL_Item = CType(Param_Input_3, cls_osn_ARTIKAL_Item)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(param_General_Start, param_General_End, param_Article_Obj.id)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> MATERIJALNI DNEVNIK
    Public Sub DoWork_SKLADISTE_MATERIJALNI_DNEVNIK()
        Try
            ' FETCH ONLY MATERIJAL
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            obj_Artikal_List.Query_ar_is_active = 1
            ' Both filters are set, so the list is narrowed by the active flag and by category
            ' value 1. The result replaces whatever input was in Param_Input_3, not Param_Output,
            ' so the completion step for this screen has to read the list from Param_Input_3.
            obj_Artikal_List.Query_ar_kat_id_fk = 1
            Param_Input_3 = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SKLADIŠTE -> ZPC_ZA_ARTIKAL
    Public Sub DoWork_SKLADISTE_ZPC_ZA_ARTIKAL()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)
            ' As in DoWork_SKLADISTE_KARTICA_ARTIKLA, slot 3 must be an article object; here the
            ' object itself is kept in the result as well as its id being used for the query.
            Dim param_Article_Obj As cls_osn_ARTIKAL_Item = CType(Param_Input_3, cls_osn_ARTIKAL_Item)

            'DATA GET
            Dim obj_Kartica_ARTIKLA As cls_sklad_REPORT_Kartica_Artikla = var_DatabaseObject.DBase_Skladiste_Get_KARTICA_ARTIKLA(param_General_Start, param_General_End, param_Article_Obj.id)

            ' Return Object
            Dim obj_Res As New cls_sklad_SERVIS_Zpc_Za_Artikal
            ' The result object carries the date range and the article next to the rows, so
            ' whoever reads Param_Output gets the inputs that produced the data together with it.
            obj_Res.var_selDay_START = param_General_Start
            obj_Res.var_selDay_END = param_General_End
            obj_Res.var_ArticleObj = param_Article_Obj
            ' Of the whole cls_sklad_REPORT_Kartica_Artikla result, only its res_DTable_Raw_ZPC
            ' table is kept.
            obj_Res.result_DTable = obj_Kartica_ARTIKLA.res_DTable_Raw_ZPC
            ' result_DView is the table's DefaultView, so sorting it by pcz_nadnevak (ascending,
            ' the DataView default) changes only the view's row order and not the table;
            ' Recalculate_TOTALS is called only after both members are set.
            obj_Res.result_DView = obj_Res.result_DTable.DefaultView
            'SORT
            obj_Res.result_DView.Sort = "pcz_nadnevak"
            'TOTAL SUM
            obj_Res.Recalculate_TOTALS()

            'SET PARAM
            Param_Output = obj_Res
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SKLADIŠTE -> ROBNO UPRAVLJANJE
    Public Sub DoWork_SKLADISTE_RUC()
        Try
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            ' Same active-article request as DoWork_MANAGEMENT_CJENIK, but with no category filter
            ' and with the result placed in Param_Input_3 instead of Param_Output.
            obj_Artikal_List.Query_ar_is_active = 1
            Param_Input_3 = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SKLADIŠTE -> STANJE SKLADIŠTA -> OSNOVNO
    Public Sub DoWork_SKLADISTE_STANJE_SKLADISTA_OSNOVNO()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            ' Only slots 1 and 2 are read; the stock query receives the start and end dates
            ' directly.
            Dim param_General_End As Date = CType(Param_Input_2, Date)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_STANJE_SKLADISTA_NA_DAN(param_General_Start, param_General_End)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SKLADIŠTE -> STANJE SKLADIŠTA -> OSNOVNO -> POVIJEST
    Public Sub DoWork_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            ' Identical to DoWork_SKLADISTE_STANJE_SKLADISTA_OSNOVNO: same inputs, same call, same
            ' destination.
            Dim param_General_End As Date = CType(Param_Input_2, Date)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_STANJE_SKLADISTA_NA_DAN(param_General_Start, param_General_End)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SKLADIŠTE -> STANJE SKLADIŠTA -> DETALJNO
    Public Sub DoWork_SKLADISTE_STANJE_SKLADISTA_DETALJNO()
        Try
            'FETCH ONLY MATERIAL
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            ' Same filters and same Param_Input_3 destination as
            ' DoWork_SKLADISTE_MATERIJALNI_DNEVNIK.
            obj_Artikal_List.Query_ar_is_active = 1
            obj_Artikal_List.Query_ar_kat_id_fk = 1
            Param_Input_3 = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SKLADIŠTE -> STANJE SKLADIŠTA -> DETALJNO -> POVIJEST
    Public Sub DoWork_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST()
        Try
            'FETCH ONLY MATERIAL
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            ' Identical to DoWork_SKLADISTE_STANJE_SKLADISTA_DETALJNO.
            obj_Artikal_List.Query_ar_is_active = 1
            obj_Artikal_List.Query_ar_kat_id_fk = 1
            Param_Input_3 = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> ZPC
    Public Sub DoWork_SKLADISTE_ZPC()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)
            ' The flag is in slot 3 as in the other list screens, and the ZPC list query takes the
            ' range and flag as separate arguments.
            Dim param_Is_All As Boolean = CType(Param_Input_3, Boolean)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_ZPC_LIST(param_General_Start, param_General_End, param_Is_All)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> ZPC UPIS
    Public Sub DoWork_SKLADISTE_ZPC_UPIS()
        Try
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_ZPC_INIT()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> KNJIGA POPISA
    Public Sub DoWork_SKLADISTE_KNJIGA_POPISA()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            ' Only the date range is used; anything in slot 3 is ignored by this request.
            Dim param_General_End As Date = CType(Param_Input_2, Date)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_KNJIGA_POPISA(param_General_Start, param_General_End)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> POČETNO STANJE
    Public Sub DoWork_SKLADISTE_POCETNO_STANJE()
        Try
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_POCETNO_STANJE()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> Neuskladjeni artikli
    Public Sub DoWork_SKLADISTE_NEUSKLADJENI_ARTIKLI()
        Try
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            ' Only the category filter is set. Query_ar_is_active stays at its default, unlike the
            ' other article lookups in this file, and the list goes to Param_Output.
            obj_Artikal_List.Query_ar_kat_id_fk = 1
            Param_Output = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> AUTOMATSKO KREIRANJE ZPC
    Public Sub DoWork_SKLADISTE_AUTO_KREIRANJE_ZPC()
        Try
            Dim obj_Artikal_List As New cls_osn_ARTIKAL_List
            ' Same request as DoWork_SKLADISTE_NEUSKLADJENI_ARTIKLI, with the same category-only
            ' filter.
            obj_Artikal_List.Query_ar_kat_id_fk = 1
            Param_Output = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    Public Sub DoWork_SKLADISTE_ANALIZA_SKLADISTA()
        Try
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    Public Sub DoWork_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE()
        Try
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> NARUDŽBENICE UPIS
    Public Sub DoWork_SKLADISTE_NARUDZBENICE_UPIS()
        Try
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_INIT()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SKLADIŠTE -> NARUDŽBENICE
    Public Sub DoWork_SKLADISTE_NARUDZBENICE()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            ' Date range only; this query takes no flag.
            Dim param_General_End As Date = CType(Param_Input_2, Date)

            'DATA GET
            Param_Output = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_LIST(param_General_Start, param_General_End)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SERVIS -> DODJELA ID-a KASE
    Public Sub DoWork_SERVIS_PODESAVANJE_ID_KASE()
        Try
            Param_Output = var_DatabaseObject.DBase_Servis_Get_KASE()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    ' SERVIS -> LOG
    Public Sub DoWork_SERVIS_LOG()
        Try
            'DATA GET -> PARAMETERS SET
            Dim param_General_Start As Date = CType(Param_Input_1, Date)
            Dim param_General_End As Date = CType(Param_Input_2, Date)

            ' The Date values are passed with whatever time part the caller gave them, and no
            ' trimming to whole days happens here.
            Param_Output = var_DatabaseObject.DBase_Servis_Get_ACTIVITY_LOG(param_General_Start, param_General_End)
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    'SERVIS -> ADMINISTRATORI
    Public Sub DoWork_SERVIS_ADMINISTRATORI()
        Try
            Param_Output = var_DatabaseObject.DBase_Servis_Get_ADMINISTRATORS()
        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub


    ' IZVJEŠTAJI -> M2PAY -> KARTICE
    Public Sub DoWork_SERVIS_EXTERNAL_IZVJESTAJI_KARTICE_M2PAY()
        Try
            ' The M2PAY request wraps the range in a query object, with start and end taken from
            ' slots 1 and 2.
            Dim obj_tmp_Query As New cls_M2PAY_TRANSAKCIJE_List_Query
            obj_tmp_Query.Query_m2pay_vrijeme_start = CType(Param_Input_1, Date)
            obj_tmp_Query.Query_m2pay_vrijeme_end = CType(Param_Input_2, Date)
            Param_Output = var_DatabaseObject.DBase_Custom_M2PAY_Get_Transakcija(obj_tmp_Query)

        Catch ex As Exception
            Current_BW_Error_String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
        End Try
    End Sub

    '------------ AFTERMATH OPERATIONS -------------
    Public Sub EndOption_OSN_PODACI_ARTIKLI_LISTA()
        ' Param_Output must hold the cls_osn_ARTIKAL_List from an article lookup; any other type
        ' fails the cast and is rethrown by the Catch below.
        Try
            'Instance
            Dim obj_Artikal_List As cls_osn_ARTIKAL_List = CType(Param_Output, cls_osn_ARTIKAL_List)

            Dim frm_ArtikalList As New frm_Osnovno_ARTIKLI_List

            obj_Artikal_List.Filter_Main_Index = 1 'ACTIVE
            ' Index and description are set on the list object before SetData, so the form
            ' receives them together with the rows.
            obj_Artikal_List.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_AKTIVNI_ARTIKLI

            frm_ArtikalList.SetData(obj_Artikal_List)
            ' ShowDialog blocks until the user closes the form, so the refresh below runs only
            ' after any edits made in it.
            frm_ArtikalList.ShowDialog()

            'REFRESH THE ARTICLE DATABASE TABLE
            Me.Refresh()
            ' DoEvents lets pending paint messages run, so the control redraws before the
            ' synchronous database call that follows.
            Application.DoEvents()

            Dim obj_Artikal_List_REFRESH As New cls_osn_ARTIKAL_List
            obj_Artikal_List_REFRESH.Query_ar_is_active = 1
            obj_Artikal_List_REFRESH = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(obj_Artikal_List_REFRESH)
            ' The re-query runs on the calling thread, not through a DoWork method. It replaces
            ' var_DTable_ARTIKLI with the fresh active-article table, so code reading that field
            ' sees the changes made in the dialog.
            var_DTable_ARTIKLI = obj_Artikal_List_REFRESH.Lista_DTable

        Catch ex As Exception
            ' The new exception puts a fixed code string in front of ex.Message and carries
            ' ex.InnerException as its inner exception; every EndOption method here follows this
            ' pattern with its own code.
            Throw New Exception("Throw...55880000" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_ARTIKLI_KPD_SIFRARNIK()
        ' The KPD list is built from the article table in Param_Output together with
        ' varPub_KPS_Sifrarnik, and Recalculate_COUNT is called before the list reaches the form.
        Try
            'Instance
            Dim obj_Artikal_List As cls_osn_ARTIKAL_List = CType(Param_Output, cls_osn_ARTIKAL_List)

            'KPD list instance
            Dim obj_Artikal_KPD_List As New cls_osn_ARTIKAL_KPD_List(obj_Artikal_List.Lista_DTable, varPub_KPS_Sifrarnik)

            'Recalculate KPD list count
            obj_Artikal_KPD_List.Recalculate_COUNT()

            'KPD List Form Show
            Dim frm_ArtikalKPDList As New frm_Osnovno_ARTIKLI_KPD_List
            frm_ArtikalKPDList.SetData(obj_Artikal_KPD_List)

            frm_ArtikalKPDList.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...5674565600" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_DOBAVLJACI()
        Try
            ' Param_Output must hold a cls_osn_DOBAVLJAC_List; the form receives the object itself
            ' through SetData and is shown modally.
            Dim obj_Dobavljac_List As cls_osn_DOBAVLJAC_List = CType(Param_Output, cls_osn_DOBAVLJAC_List)

            Dim frm_DobList As New frm_Osnovno_DOBAVLJACI_List

            frm_DobList.SetData(obj_Dobavljac_List)
            frm_DobList.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880004" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_TVRTKE()
        Try
            ' Same cast-and-show pattern as EndOption_OSN_PODACI_DOBAVLJACI, but for a
            ' cls_osn_TVRTKA_List.
            Dim obj_Tvrtka_List As cls_osn_TVRTKA_List = CType(Param_Output, cls_osn_TVRTKA_List)

            Dim frm_TVRTKEList As New frm_Osnovno_TVRTKE_List

            frm_TVRTKEList.SetData(obj_Tvrtka_List)
            frm_TVRTKEList.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880005" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_TOUCH_SCREEN_GRUPE()
        ' Only the DTable_TOUCHSCREEN_GRUPE table of the list object is handed over, through
        ' FillGridWithData rather than SetData.
        Try
            'Instance
            Dim obj_Grupa_TOUCH_SCREEN_ARTIKLI As cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List = CType(Param_Output, cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List)

            ' TOUCH SCREEN GRUPE list -> Form
            Dim frm_TOUCH_SCREEN_GRUPE As New frm_Osnovno_GRUPE_TOUCH_List

            ' SetData in List Form
            frm_TOUCH_SCREEN_GRUPE.FillGridWithData(obj_Grupa_TOUCH_SCREEN_ARTIKLI.DTable_TOUCHSCREEN_GRUPE)
            ' SHOW
            frm_TOUCH_SCREEN_GRUPE.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55810228" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_PDV_GRUPE()
        Try
            ' Here Param_Output is a bare DataTable, not a list object, so the request behind this
            ' screen must return the table itself; GRUPE_ARTIKALA, MJESTA_OTPREME and
            ' NACINI_PLACANJA follow the same rule.
            Dim obj_PDV_GRUPE_DTable As System.Data.DataTable = CType(Param_Output, System.Data.DataTable)

            Dim frm_PDV_GRUPE As New frm_Osnovno_GRUPE_PDV_List

            frm_PDV_GRUPE.SetData(obj_PDV_GRUPE_DTable)
            frm_PDV_GRUPE.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880007" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_NARUCITELJI()
        ' Param_Output must hold a cls_osn_OSOBA_List; a different type fails the cast before any
        ' form is created.
        Try
            'Instance
            Dim obj_Osoba_List As cls_osn_OSOBA_List = CType(Param_Output, cls_osn_OSOBA_List)

            'Form instance
            Dim frm_NarucitelList As New frm_Osnovno_NARUCITELJI_List

            'Set List in Form
            frm_NarucitelList.SetData(obj_Osoba_List)

            'SHOW
            frm_NarucitelList.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880006" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_GRUPE_ARTIKALA()
        Try
            Dim obj_GrupeArtikala_DTable As System.Data.DataTable = CType(Param_Output, System.Data.DataTable)

            Dim frm_GrupeArtikala As New frm_Osnovno_GRUPE_ARTIKALA_List

            frm_GrupeArtikala.SetData(obj_GrupeArtikala_DTable)
            frm_GrupeArtikala.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880009" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_DJELATNICI()
        Try
            ' Param_Output must hold a cls_osn_DJELATNIK_List, which is passed whole to the form.
            Dim obj_Djelatnik_List As cls_osn_DJELATNIK_List = CType(Param_Output, cls_osn_DJELATNIK_List)

            Dim frm_DjelList As New frm_Osnovno_DJELATNICI_List

            frm_DjelList.SetData(obj_Djelatnik_List)
            frm_DjelList.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...55880003" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_MJESTA_OTPREME()
        Try
            Dim obj_MjestoOtpreme_DTable As System.Data.DataTable = CType(Param_Output, System.Data.DataTable)

            Dim frm_MjestaOtpreme As New frm_Osnovno_MJESTA_OTPREME_List

            frm_MjestaOtpreme.SetData(obj_MjestoOtpreme_DTable)
            frm_MjestaOtpreme.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880013" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub EndOption_OSN_PODACI_NACINI_PLACANJA()
        Try
            ' Cast to DataTable as in EndOption_OSN_PODACI_PDV_GRUPE, so a list object in
            ' Param_Output would fail the cast here.
            Dim obj_NACINI_PLACANJA_DTable As System.Data.DataTable = CType(Param_Output, System.Data.DataTable)

            Dim frm_NacPla As New frm_Osnovno_NACINI_PLACANJA_List

            frm_NacPla.SetData(obj_NACINI_PLACANJA_DTable)
            frm_NacPla.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880012" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
