' Each routine here reads a value stored earlier in the control's shared fields Param_Output or
' Param_Input_1 to Param_Input_3, assigns it to a local of the type it expects, passes it to a
' form through SetData and shows that form modally. So every routine depends on those fields being
' filled with the right kind of object before it is called. Routines that need database work first
' pass a query object to frm_Pub_WAIT_BW_PROGRESS (or its _SUB variant). After that form closes
' they check Var_ErrorDescription: an empty string shows the result from v_ResultObj in a report
' form, and any other text is shown in an error message box. Several list routines start a
' follow-up StartOption_..._UPIS routine when the list form closes with DialogResult.Retry. Any
' exception is rethrown as a new Exception whose message is a fixed marker text, a newline and the
' original message.
Partial Public Class UserControl_ADMINISTRATOR
    Inherits UserControl

    ''' <summary>
    ''' Shows the tip list form for the receipts list held in Param_Output. Nothing is read back
    ''' from the form after it closes.
    ''' </summary>
    Public Sub EndOption_MANAGEMENT_NAPOJNICE_IZDAVANJE()
        Try
            Dim objKomanda As cls_preg_Racuni_NAPOJNICE_List
            ' If Param_Output does not hold this type, the assignment throws and the Catch below
            ' wraps the error like any other failure.
            objKomanda = Param_Output
            Dim oItem_Unos_Napojnica_List As New frm_Djelatnik_NAPOJNICA_LISTA_RACUNI
            oItem_Unos_Napojnica_List.SetData(objKomanda)
            oItem_Unos_Napojnica_List.ShowDialog()
    
        Catch ex As Exception
            ' The new exception holds the marker text plus ex.Message and takes ex.InnerException,
            ' not ex itself, as its inner exception. Every routine in this class ends with this
            ' same pattern.
            Throw New Exception("Throw...4876765664999" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the price list editor for the article list in Param_Output and, only when it closes
    ''' with OK, tells the user how many prices were changed.
    ''' </summary>
    Public Sub EndOption_MANAGEMENT_CJENIK()
        Try
            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Output


            Dim oList_CJENIK As New frm_Manag_CJENIK
            oList_CJENIK.SetData(objKomanda)
            oList_CJENIK.ShowDialog()

            ' Closing the editor any other way, such as Cancel or the window's close button, skips
            ' the message entirely.
            If oList_CJENIK.DialogResult = DialogResult.OK Then
                ' The configuration flag only decides which localized text comes first. Both
                ' branches add a space, the row count of articlesFor_IZMJENA_CIJENE_DTable and a
                ' period, so three changed rows gives "<text> 3.".
                If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC = True Then
                    Dim okvirPoruka As New frm_Pub_MESSAGEBOX(str_frmARTIKLIlist_Info_PriceChanged_WithZPC & " " & oList_CJENIK.articlesFor_IZMJENA_CIJENE_DTable.Rows.Count & ".", Enum_MessageBox.MSG_INFO)
                    okvirPoruka.ShowDialog()
                Else
                    Dim okvirPoruka As New frm_Pub_MESSAGEBOX(str_frmARTIKLIlist_Info_PriceChanged & " " & oList_CJENIK.articlesFor_IZMJENA_CIJENE_DTable.Rows.Count & ".", Enum_MessageBox.MSG_INFO)
                    okvirPoruka.ShowDialog()
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Throw...558876780" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the label printing form for the article list in Param_Output. No dialog result is
    ''' checked.
    ''' </summary>
    Public Sub EndOption_MANAGEMENT_NALJEPNICE_ISPIS()
        Try
            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Output

            Dim oTemp As New frm_Manag_NALJEPNICE_ISPIS
            oTemp.SetData(objKomanda)
            oTemp.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...5567657780" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Opens one receipt document in view/edit mode. The mode and the exit-message kind are
    ''' assigned before SetData, so keep that order if SetData or loading reads them.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_PRIMKE_UPIS()
        Try
            Dim objKomanda As cls_sklad_PRIMKA_Item
            objKomanda = Param_Output

            Dim oList_PRIMKA_Item As New frm_Skladiste_PRIMKA_Item
            oList_PRIMKA_Item.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            oList_PRIMKA_Item.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO
            oList_PRIMKA_Item.SetData(objKomanda)
            oList_PRIMKA_Item.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55809779870" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the receipt list. A Retry result from the list form is the signal to go on to the
    ''' receipt entry option.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_PRIMKE()
        Try
            Dim objKomanda As cls_sklad_PRIMKA_List
            objKomanda = Param_Output

            Dim oList_PRIMKA_List As New frm_Skladiste_PRIMKA_List
            oList_PRIMKA_List.SetData(objKomanda)
            oList_PRIMKA_List.ShowDialog()

            ' StartOption_SKLADISTE_PRIMKE_UPIS runs only after the list dialog has closed, so the
            ' entry step is a separate step and not nested inside the list form.
            If oList_PRIMKA_List.DialogResult = DialogResult.Retry Then StartOption_SKLADISTE_PRIMKE_UPIS()

        Catch ex As Exception
            Throw New Exception("Throw...55880063" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as the receipt item routine, for one issue document: view/edit mode and the
    ''' exit-message kind are set before SetData.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_IZDATNICE_UPIS()
        Try
            Dim objKomanda As cls_sklad_IZDATNICA_Item
            objKomanda = Param_Output

            Dim oList_IZDATNICA_Item As New frm_Skladiste_IZDATNICA_Item
            oList_IZDATNICA_Item.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            oList_IZDATNICA_Item.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO
            oList_IZDATNICA_Item.SetData(objKomanda)
            oList_IZDATNICA_Item.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880066" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the issue document list. A Retry result starts StartOption_SKLADISTE_IZDATNICE_UPIS
    ''' once the list has closed.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_IZDATNICE()
        Try
            Dim objKomanda As cls_sklad_IZDATNICA_List
            objKomanda = Param_Output

            Dim oItem_ArtikalList As New frm_Skladiste_IZDATNICA_List
            oItem_ArtikalList.SetData(objKomanda)
            oItem_ArtikalList.ShowDialog()

            If oItem_ArtikalList.DialogResult = DialogResult.Retry Then StartOption_SKLADISTE_IZDATNICE_UPIS()

        Catch ex As Exception
            Throw New Exception("Throw...55880067" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the inventory list. A Retry result starts StartOption_SKLADISTE_INVENTURE_UPIS after
    ''' the list closes.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_INVENTURE()
        Try
            Dim objKomanda As cls_sklad_INVENTURA_List
            objKomanda = Param_Output

            Dim oItem_ArtikalList As New frm_Skladiste_INVENTURA_List
            oItem_ArtikalList.SetData(objKomanda)
            oItem_ArtikalList.ShowDialog()

            If oItem_ArtikalList.DialogResult = DialogResult.Retry Then StartOption_SKLADISTE_INVENTURE_UPIS()

        Catch ex As Exception
            Throw New Exception("Throw...534242331" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Opens one inventory document in view/edit mode, with the same property-then-SetData order as
    ''' the other document item routines.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_INVENTURE_UPIS()
        Try
            Dim objKomanda As cls_sklad_INVENTURA_Item
            objKomanda = Param_Output

            Dim oFRM As New frm_Skladiste_INVENTURA_Item
            oFRM.enum_FormMode = Enum_DialogMode.VIEW_EDIT
            oFRM.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO
            oFRM.SetData(objKomanda)
            oFRM.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...77980066" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' The article card report object arrives ready in Param_Output, so this routine only displays
    ''' it.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_KARTICA_ARTIKLA()
        Try
            Dim objKomanda As cls_sklad_REPORT_Kartica_Artikla
            objKomanda = Param_Output

            Dim oItem_ArtikalList As New frm_Skladiste_Report_KARTICA_ARTIKLA
            oItem_ArtikalList.SetData(objKomanda)
            oItem_ArtikalList.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880068" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Material journal report: reads a date range and an article list, runs the query as a
    ''' background job behind the wait form, then shows either the report or the error text.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_MATERIJALNI_DNEVNIK()
        Try
            Dim dateStart As Date
            ' Assigning to Date locals converts the inputs, so a non-date value throws here and
            ' ends up in the Catch.
            dateStart = Param_Input_1

            Dim dateEnd As Date
            dateEnd = Param_Input_2

            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Input_3


            ' Repainting and pumping pending messages before the modal wait form opens keeps the
            ' control behind it from staying half drawn.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            Dim objQUERY As New cls_sklad_REPORT_Materijalni_Dnevnik
            objQUERY.DateStart = dateStart
            objQUERY.DateEnd = dateEnd
            ' The query receives the article list's DataTable, not the list object itself.
            objQUERY.DTable_Artikli = objKomanda.Lista_DTable

            ' The wait form is given the job kind, the database object, the wait text and the
            ' query object. It returns its outcome through Var_ErrorDescription and v_ResultObj,
            ' which are read after ShowDialog returns.
            Dim frmImport_StatusList As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_MATERIJALNI_DNEVNIK, var_DatabaseObject, str_UC_Admin_WaitMsg_MATERIJALNI_DNEVNIK, objQUERY)
            frmImport_StatusList.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' Empty error text is the success test. v_ResultObj is only read inside this branch.
            If frmImport_StatusList.Var_ErrorDescription = "" Then
                Dim objRESULT As New cls_sklad_REPORT_Materijalni_Dnevnik
                ' The instance created with New is replaced right away by the object the wait form
                ' returned.
                objRESULT = frmImport_StatusList.v_ResultObj

                Dim objFRM_REPORT_Material_Dnevnik As New frm_Skladiste_Report_MATERIJALNI_DNEVNIK
                objFRM_REPORT_Material_Dnevnik.SetData(objRESULT)
                objFRM_REPORT_Material_Dnevnik.ShowDialog()

            Else
                ' On failure the wait form's error text is the whole message shown, and no report
                ' form opens.
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmImport_StatusList.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If


        Catch ex As Exception
            Throw New Exception("Throw...55880073" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the ZPC-for-article service form for the object in Param_Output. No result is checked.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_ZPC_ZA_ARTIKAL()
        Try
            Dim objKomanda As cls_sklad_SERVIS_Zpc_Za_Artikal
            objKomanda = Param_Output

            Dim oItem_ArtikalList As New frm_Skladiste_Servis_ZPC_ZA_ARTIKAL
            oItem_ArtikalList.SetData(objKomanda)
            oItem_ArtikalList.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55110073" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' RUC report: Param_Input_1 holds the query settings and Param_Input_3 the article list.
    ''' Param_Input_2 is not read by this routine.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_RUC()
        Try
            Dim queryRuc As cls_sklad_REPORT_Ruc_Query
            queryRuc = Param_Input_1


            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Input_3


            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            Dim objQUERY As New cls_sklad_REPORT_Ruc
            objQUERY.Query_Obj = queryRuc
            objQUERY.DTable_Artikli_FULL = objKomanda.Lista_DTable
            ' Fill_Result_DTable runs synchronously here, before the wait form is created, so
            ' whatever it prepares is already in objQUERY when the query is passed to the
            ' background job.
            objQUERY.Fill_Result_DTable()

            ' Uses the RUC job kind and its own wait text. Success and error handling below match
            ' the material journal routine.
            Dim frmImport_StatusList As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.RUC, var_DatabaseObject, str_UC_Admin_WaitMsg_RUC, objQUERY)
            frmImport_StatusList.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            If frmImport_StatusList.Var_ErrorDescription = "" Then
                Dim objRESULT As New cls_sklad_REPORT_Ruc
                objRESULT = frmImport_StatusList.v_ResultObj

                Dim frmReportRucResult As New frm_Skladiste_Report_RUC
                frmReportRucResult.SetData(objRESULT)
                frmReportRucResult.ShowDialog()

            Else
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmImport_StatusList.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...55120073" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' The basic stock report object comes ready in Param_Output and is shown as it is.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO()
        Try
            Dim objKomanda As cls_sklad_REPORT_Stanje_Osnovno
            objKomanda = Param_Output

            Dim objFRM_REPORT_STANJE_SKLADISTA_OSNOVNO As New frm_Skladiste_Report_SKLADISTE_OSNOVNO
            objFRM_REPORT_STANJE_SKLADISTA_OSNOVNO.SetData(objKomanda)
            objFRM_REPORT_STANJE_SKLADISTA_OSNOVNO.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...5546456" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Same code and same report form as the basic stock routine above. Any difference in output
    ''' comes only from the object stored in Param_Output.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_STANJE_SKLADISTA_OSNOVNO_POVIJEST()
        Try
            Dim objKomanda As cls_sklad_REPORT_Stanje_Osnovno
            objKomanda = Param_Output

            Dim objFRM_REPORT_STANJE_SKLADISTA_OSNOVNO As New frm_Skladiste_Report_SKLADISTE_OSNOVNO
            objFRM_REPORT_STANJE_SKLADISTA_OSNOVNO.SetData(objKomanda)
            objFRM_REPORT_STANJE_SKLADISTA_OSNOVNO.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...543545" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Detailed stock report: takes a date range and an article list, runs the SKLADISTE_STANJE job
    ''' behind the wait form, and shows the detailed report or the error text.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO()
        Try
            Dim dateStart As Date
            ' Converting to Date here throws into the Catch if either input is not a date, before
            ' any query is built.
            dateStart = Param_Input_1

            Dim dateEnd As Date
            dateEnd = Param_Input_2

            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Input_3

            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Dim objQUERY As New cls_sklad_REPORT_Stanje_Detaljno
            objQUERY.DateStart = Param_Input_1
            objQUERY.DateEnd = Param_Input_2
            objQUERY.DTable_Artikli = objKomanda.Lista_DTable

            ' The job kind SKLADISTE_STANJE and the stock wait text are shared with the history
            ' variant below.
            Dim frmImport_StatusList As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_STANJE, var_DatabaseObject, str_UC_Admin_WaitMsg_STANJE_SKLADISTA, objQUERY)
            frmImport_StatusList.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' A detailed result is shown only when no error text came back. Otherwise the error is
            ' displayed and nothing else happens.
            If frmImport_StatusList.Var_ErrorDescription = "" Then
                Dim objREAULT_STANJE_SKLADISTA_DETALJNO As New cls_sklad_REPORT_Stanje_Detaljno
                objREAULT_STANJE_SKLADISTA_DETALJNO = frmImport_StatusList.v_ResultObj

                Dim objFarm_STANJE_SKLADISTA_OSNOVNO As New frm_Skladiste_Report_SKLADISTE_DETALJNO
                objFarm_STANJE_SKLADISTA_OSNOVNO.SetData(objREAULT_STANJE_SKLADISTA_DETALJNO)
                objFarm_STANJE_SKLADISTA_OSNOVNO.ShowDialog()
            Else
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmImport_StatusList.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...55880061" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' History variant of the detailed stock report. It uses the same query type, job kind and
    ''' report form as the routine above.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_STANJE_SKLADISTA_DETALJNO_POVIJEST()
        Try
            Dim dateStart As Date
            dateStart = Param_Input_1

            Dim dateEnd As Date
            dateEnd = Param_Input_2

            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Input_3

            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            Dim objQUERY As New cls_sklad_REPORT_Stanje_Detaljno
            objQUERY.DateStart = Param_Input_1
            objQUERY.DateEnd = Param_Input_2
            objQUERY.DTable_Artikli = objKomanda.Lista_DTable

            Dim frmImport_StatusList As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_STANJE, var_DatabaseObject, str_UC_Admin_WaitMsg_STANJE_SKLADISTA, objQUERY)
            frmImport_StatusList.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            If frmImport_StatusList.Var_ErrorDescription = "" Then
                Dim objREAULT_STANJE_SKLADISTA_DETALJNO As New cls_sklad_REPORT_Stanje_Detaljno
                objREAULT_STANJE_SKLADISTA_DETALJNO = frmImport_StatusList.v_ResultObj

                Dim objFarm_STANJE_SKLADISTA_OSNOVNO As New frm_Skladiste_Report_SKLADISTE_DETALJNO
                objFarm_STANJE_SKLADISTA_OSNOVNO.SetData(objREAULT_STANJE_SKLADISTA_DETALJNO)
                objFarm_STANJE_SKLADISTA_OSNOVNO.ShowDialog()
            Else
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmImport_StatusList.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...55880072" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the ZPC list. A Retry result starts StartOption_SKLADISTE_ZPC_UPIS after the list
    ''' closes.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_ZPC()
        Try
            Dim objKomanda As cls_sklad_ZPC_List
            objKomanda = Param_Output

            Dim oItem_ArtikalList As New frm_Skladiste_ZPC_List
            oItem_ArtikalList.SetData(objKomanda)
            oItem_ArtikalList.ShowDialog()

            If oItem_ArtikalList.DialogResult = DialogResult.Retry Then StartOption_SKLADISTE_ZPC_UPIS()

        Catch ex As Exception
            Throw New Exception("Throw...55892272" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Opens one ZPC document. Unlike the other item routines, the view/edit mode goes in as the
    ''' second argument of SetData instead of through an enum_FormMode property.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_ZPC_UPIS()
        Try
            Dim objKomanda As cls_sklad_ZPC_Item
            objKomanda = Param_Output

            Dim oItem_ArtikalList As New frm_Skladiste_ZPC_Item
            oItem_ArtikalList.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO
            oItem_ArtikalList.SetData(objKomanda, Enum_DialogMode.VIEW_EDIT)
            oItem_ArtikalList.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...77980066" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' The inventory book report object comes ready in Param_Output and is only displayed.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_KNJIGA_POPISA()
        Try
            Dim objKomanda As cls_sklad_REPORT_Knjiga_Popisa
            objKomanda = Param_Output

            Dim objFRM_REPORT_Popis As New frm_Skladiste_Report_KNJIGA_POPISA
            objFRM_REPORT_Popis.SetData(objKomanda)
            objFRM_REPORT_Popis.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...55880072" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the opening stock list. Here the view/edit mode is passed to the form's constructor.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_POCETNO_STANJE()
        Try
            Dim objKomanda As cls_sklad_POCETNO_STANJE_List
            objKomanda = Param_Output

            Dim oItem_SKLADISTE_POCETNO_STANJE_List As New frm_Skladiste_POCETNO_STANJE_List(Enum_DialogMode.VIEW_EDIT)
            oItem_SKLADISTE_POCETNO_STANJE_List.SetData(objKomanda)
            oItem_SKLADISTE_POCETNO_STANJE_List.ShowDialog()

        Catch ex As Exception
            Throw New Exception("Throw...4008705663" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Mismatched articles: runs the background job on the article list from Param_Output, then
    ''' shows the service form with the result or an error message.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_NEUSKLADJENI_ARTIKLI()
        Try
            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Output

            ' This job receives the article list object itself, not its DataTable.
            Dim frmNEUSKLADENI_ARTIKLI As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_NEUSKLADENI_ARTIKLI, var_DatabaseObject, str_UC_Admin_WaitMsg_NEUSKLADJENI_ARTIKLI, objKomanda)
            frmNEUSKLADENI_ARTIKLI.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            If frmNEUSKLADENI_ARTIKLI.Var_ErrorDescription = "" Then
                Dim objDtable_neuskladeni_Artikli As New cls_sklad_SERVIS_Neuskladeni_Artikli
                objDtable_neuskladeni_Artikli = frmNEUSKLADENI_ARTIKLI.v_ResultObj

                Dim oFRM_NEUSKLADENI_ARTIKLI As New frm_Skladiste_Servis_NEUSKLADENI_ARTIKLI
                oFRM_NEUSKLADENI_ARTIKLI.SetData(objDtable_neuskladeni_Artikli)
                oFRM_NEUSKLADENI_ARTIKLI.ShowDialog()
            Else
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmNEUSKLADENI_ARTIKLI.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...40900645055" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Automatic ZPC creation runs two background jobs one after the other. Each check that fails
    ''' shows a message and leaves with Exit Sub, so a later step only runs after the earlier ones
    ''' succeeded.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_AUTO_KREIRANJE_ZPC()
        Try
            Dim objKomanda As cls_osn_ARTIKAL_List
            objKomanda = Param_Output

            ' The first step reuses the mismatched-articles job and its wait text unchanged.
            Dim frmNeuskladeniArtikli As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_NEUSKLADENI_ARTIKLI, var_DatabaseObject, str_UC_Admin_WaitMsg_NEUSKLADJENI_ARTIKLI, objKomanda)
            frmNeuskladeniArtikli.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' This test is the reverse of the other routines: non-empty error text shows the
            ' message and ends the routine here.
            If frmNeuskladeniArtikli.Var_ErrorDescription <> "" Then
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmNeuskladeniArtikli.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
                Exit Sub
            End If

            Dim objDtable_neuskladeni_Artikli As cls_sklad_SERVIS_Neuskladeni_Artikli
            objDtable_neuskladeni_Artikli = frmNeuskladeniArtikli.v_ResultObj

            ' Zero mismatched articles stops the process with an error-type message, and the auto
            ' ZPC job is never started.
            If objDtable_neuskladeni_Artikli.Lista_DTable.Rows.Count = 0 Then
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(str_UC_Admin_MsgBox_AUTO_ZPC_STOPPED_SVI_USKLADENI, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
                Exit Sub
            End If


            Dim obj_Auto_ZPC As New cls_sklad_SERVIS_Auto_ZPC
            ' Only the DataTable of mismatched articles is handed to the second job.
            obj_Auto_ZPC.Neuskladeni_Artikli_DTable = objDtable_neuskladeni_Artikli.Lista_DTable
            ' The second job kind is SKLADISTE_AUTO_ZPC, while its wait text is the article-cards
            ' message.
            Dim frmAUTO_ZPC As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.SKLADISTE_AUTO_ZPC, var_DatabaseObject, str_UC_Admin_WaitMsg_KARTICE_ARTIKALA, obj_Auto_ZPC)
            frmAUTO_ZPC.ShowDialog()
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            If frmAUTO_ZPC.Var_ErrorDescription <> "" Then
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmAUTO_ZPC.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
                Exit Sub
            End If

            ' obj_Auto_ZPC is replaced by the returned object, so the form shows the job's result
            ' and not the input built above.
            obj_Auto_ZPC = frmAUTO_ZPC.v_ResultObj
            Dim oFormAutoZPC As New frm_Skladiste_Servis_AUTO_ZPC
            oFormAutoZPC.SetData(obj_Auto_ZPC)
            oFormAutoZPC.ShowDialog()

            ' A Retry result from the auto ZPC form is what triggers the success message. Any
            ' other result closes without a message.
            If oFormAutoZPC.DialogResult = DialogResult.Retry Then
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(str_UC_Admin_MsgBox_AUTO_ZPC_USPJESNO_ZAVRSEN, Enum_MessageBox.MSG_INFO)
                okvirPoruka.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...40900645055" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Warehouse analysis needs no input, so the job gets Nothing as its argument. Unlike the other
    ''' wait routines, there is no Refresh or DoEvents around the dialog.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_ANALIZA_SKLADISTA()
        Try
            Dim frmANALIZA As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.ANALIZA_SKLADISTA, var_DatabaseObject, str_UC_Admin_WaitMsg_ANALIZA_SKLADISTA, Nothing)
            frmANALIZA.ShowDialog()
            If frmANALIZA.Var_ErrorDescription = "" Then
                Dim objREPORT_Analiza As cls_sklad_SERVIS_Analiza_Skladista
                objREPORT_Analiza = frmANALIZA.v_ResultObj

                Dim QUERY_REZULT As New frm_Skladiste_Servis_ANALIZA_SKLADISTA
                QUERY_REZULT.SetData(objREPORT_Analiza)
                QUERY_REZULT.ShowDialog()
            Else
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmANALIZA.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If


        Catch ex As Exception
            Throw New Exception("Throw...765767746575" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Compares warehouse stock with the inventory book over the date range in Param_Input_1 and
    ''' Param_Input_2, using a service object that serves as both the query and the result type.
    ''' </summary>
    Public Sub EndOption_SKLADISTE_ANALIZA_KNJIGA_POPISA_SKLADISTE()
        Try
            Dim start_DAY_STANJE_KNJIGA_POPISA As Date
            start_DAY_STANJE_KNJIGA_POPISA = Param_Input_1

            Dim end_DAY_STANJE_KNJIGA_POPISA As Date
            end_DAY_STANJE_KNJIGA_POPISA = Param_Input_2

            ' Only the start and end days are set on the query object before it is handed to the
            ' background job.
            Dim objKomanda_RAZLIKA_SKLADISTE_KNJIG_POPISA As New cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa
            objKomanda_RAZLIKA_SKLADISTE_KNJIG_POPISA.SelectedDay_Start = start_DAY_STANJE_KNJIGA_POPISA
            objKomanda_RAZLIKA_SKLADISTE_KNJIG_POPISA.SelectedDay_End = end_DAY_STANJE_KNJIGA_POPISA

            ' The _SUB wait form takes its arguments in a different order from
            ' frm_Pub_WAIT_BW_PROGRESS: job kind, wait text, query object, and the database object
            ' last.
            Dim frmANALIZA As New frm_Pub_WAIT_BW_PROGRESS_SUB(Enum_DB_Wait_With_Progress.RAZLIKA_SKLADISTE_KNJIGA_POPISA, str_UC_Admin_WaitMsg_RAZLIKA_SKLADISTE_KNJIGA_POPISA, objKomanda_RAZLIKA_SKLADISTE_KNJIG_POPISA, var_DatabaseObject)
            frmANALIZA.ShowDialog()
            ' Success and failure are handled as in the other wait routines: empty error text
            ' shows the difference report, anything else shows the error.
            If frmANALIZA.Var_ErrorDescription = "" Then
                Dim objREPORT_Analiza As cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa
                objREPORT_Analiza = frmANALIZA.v_ResultObj

                Dim QUERY_REZULT As New frm_Skladiste_Servis_RAZLIKA_SKLADISTE_KNJIG_POPISA
                QUERY_REZULT.SetData(objREPORT_Analiza)
                QUERY_REZULT.ShowDialog()
            Else
                Dim okvirPoruka As New frm_Pub_MESSAGEBOX(frmANALIZA.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                okvirPoruka.ShowDialog()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...121289088" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
