' Each method serves one filter field of this query form: cash register, article, article group,
' discount option, tip option or fiscalization type. It loads that field's list data on first use,
' keeps it in a form-level variable so later calls reuse it, and opens a modal pick-list dialog
' over it. When the user confirms, the chosen row's ID goes into a label and its name into the
' matching text box, and focus returns to that text box. Exceptions are written to the error log
' with a numeric code and are not rethrown, so the form stays open.
Imports BluePOSM.mod_CONSTANTS
Partial Public Class frm_Pregledi_RACUN_List_Special_Query
    Inherits System.Windows.Forms.Form

    Public Sub StartOptions_Kasa()
        Try

            ' The register table is fetched only while KASEdtable is Nothing. If the database call
            ' throws, the field stays Nothing and the next call tries again.
            If KASEdtable Is Nothing Then KASEdtable = var_DatabaseObject.DBase_Servis_Get_KASE
            Dim f As New frm_Pub_LIST_SELECT_SMALL
            ' The enum sets which list mode the shared small selection dialog runs in for this
            ' data.
            f.enum_CurFormSelectListSmall = Enum_SelectListSmall.LISTA_KASA
            f.SetData(KASEdtable)
            f.ShowDialog()

            ' Only OK overwrites the fields. On cancel, the label and text box keep whatever
            ' selection they held before.
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The cell values pass through the DB-to-app conversion helpers, and the column
                ' names must match those returned by DBase_Servis_Get_KASE.
                lbl_kasa_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(f.sel_SortByRow.Cells("ks_id_pk").Value)
                txt_kasa.Text = mod_convert_data_DB_To_APP_Get_TEXT(f.sel_SortByRow.Cells("ks_name").Value)
            End If
            ' The selected row is read before disposal because it belongs to the dialog's grid.
            f.Dispose()

            txt_kasa.Select()
            txt_kasa.Focus()

        Catch ex As Exception
            mod_log_ErrorFileWrite("743655436434" & vbNewLine & ex.ToString)

        End Try
    End Sub
    Public Sub StartOptions_Artikal()
        Try

            If Artikli_LIST Is Nothing Then
                Dim artikliList As New cls_osn_ARTIKAL_List
                ' Only articles with ar_is_active = 1 are requested, and that list is cached, so
                ' inactive articles cannot be picked here.
                artikliList.Query_ar_is_active = 1
                Artikli_LIST = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(artikliList)
            End If
            Dim f As New frm_Pub_LIST_SELECT_MEDIUM
            f.enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI
            ' The dialog receives the DataView rather than the table, so it sees whatever sort or
            ' filter that cached view carries.
            f.SetData(Artikli_LIST.Lista_DView)
            f.ShowDialog()

            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_artikal_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(f.sel_Row.Cells("ar_id_pk").Value)
                txt_artikal.Text = mod_convert_data_DB_To_APP_Get_TEXT(f.sel_Row.Cells("ar_naziv").Value)
            End If
            f.Dispose()

            txt_artikal.Select()
            txt_artikal.Focus()
        Catch ex As Exception
            mod_log_ErrorFileWrite("634442787" & vbNewLine & ex.ToString)

        End Try
    End Sub
    Public Sub StartOptions_Grupa_Artikala()
        Try

            If Grupe_Artikala_LIST Is Nothing Then
                Dim grupeList As New cls_osn_GRUPA_ARTIKALA_List
                ' The list object is built here from the raw table. Its view is the table's
                ' DefaultView.
                grupeList.Lista_DTable = var_DatabaseObject.DBase_Get_GRUPA_ARTIKALA()

                grupeList.Lista_DView = grupeList.Lista_DTable.DefaultView
                ' The cache is assigned only after both table and view are set. A failure part-way
                ' through leaves Grupe_Artikala_LIST as Nothing, so the next call reloads.
                Grupe_Artikala_LIST = grupeList
            End If
            Dim f As New frm_Pub_LIST_SELECT_MEDIUM
            f.enum_FormSelectMedData = Enum_SelectListMedium.GRUPE_ARTIKALA
            f.SetData(Grupe_Artikala_LIST.Lista_DView)
            f.ShowDialog()

            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_grupa_artikala_ID.Text = mod_convert_data_DB_To_APP_Get_INTEGER(f.sel_Row.Cells("ga_id_pk").Value)
                txt_grupa_artikala.Text = mod_convert_data_DB_To_APP_Get_TEXT(f.sel_Row.Cells("ga_name").Value)
            End If
            f.Dispose()
            txt_grupa_artikala.Select()
            txt_grupa_artikala.Focus()
        Catch ex As Exception
            mod_log_ErrorFileWrite("634442787" & vbNewLine & ex.ToString)

        End Try
    End Sub
    Public Sub StartOptions_Popust()
        Try
            If PopustOpcije_DTable Is Nothing Then
                ' Discount options come from a local table builder rather than a database call,
                ' and are cached like the other lists.
                PopustOpcije_DTable = mod_DATATABLE_GET_DATA.mod_datatables_get_POPUST_OPCIJE()
            End If
            Dim f As New frm_Pub_LIST_SELECT_SMALL
            f.enum_CurFormSelectListSmall = Enum_SelectListSmall.RACUNI_POPUST_OPCIJE
            f.SetData(PopustOpcije_DTable)
            f.ShowDialog()
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Here the cells are assigned without the conversion helpers, so each Value is
                ' converted implicitly to text. The table must provide Index and Name columns.
                lbl_popust_ID.Text = f.sel_SortByRow.Cells("Index").Value
                txt_popust.Text = f.sel_SortByRow.Cells("Name").Value
            End If
            f.Dispose()
            txt_popust.Select()
            txt_popust.Focus()
        Catch ex As Exception
            mod_log_ErrorFileWrite("634442788" & vbNewLine & ex.ToString)

        End Try
    End Sub

    Public Sub StartOptions_Napojnica()
        Try
            If NapojnicaOpcije_DTable Is Nothing Then
                ' The tip options table is cached on first use. Its Index and Name columns feed
                ' the label and text box below.
                NapojnicaOpcije_DTable = mod_DATATABLE_GET_DATA.mod_datatables_get_OPCIJE_RACUNI_SA_BEZ_NAPOJNICE()
            End If
            Dim f As New frm_Pub_LIST_SELECT_SMALL
            f.enum_CurFormSelectListSmall = Enum_SelectListSmall.OPCIJE_RACUNI_SA_BEZ_NAPOJNICE
            f.SetData(NapojnicaOpcije_DTable)
            f.ShowDialog()
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_napojnica_ID.Text = f.sel_SortByRow.Cells("Index").Value
                txt_napojnica.Text = f.sel_SortByRow.Cells("Name").Value
            End If
            f.Dispose()
            txt_napojnica.Select()
            txt_napojnica.Select()
        Catch ex As Exception
            mod_log_ErrorFileWrite("634442792" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub StartOptions_Fiskalizacija()
        Try
            If TipFiskalizacije_DTable Is Nothing Then
                ' The fiscalization types are loaded once through Module7 and reused. They follow
                ' the same Index/Name layout as the discount and tip lists.
                TipFiskalizacije_DTable = Module7.mod_datatables_get_OPCIJE_TIP_FISKALIZACIJE()
            End If
            Dim f As New frm_Pub_LIST_SELECT_SMALL
            f.enum_CurFormSelectListSmall = Enum_SelectListSmall.TIP_FISKALIZACIJE
            f.SetData(TipFiskalizacije_DTable)
            f.ShowDialog()
            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_fiskalizacija_ID.Text = f.sel_SortByRow.Cells("Index").Value
                txt_fiskalizacija.Text = f.sel_SortByRow.Cells("Name").Value
            End If
            f.Dispose()
            txt_fiskalizacija.Select()
            txt_fiskalizacija.Select()
        Catch ex As Exception
            mod_log_ErrorFileWrite("6344678567567" & vbNewLine & ex.ToString)

        End Try
    End Sub

End Class
