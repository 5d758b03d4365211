' Lets the user edit an article price list in a grid by changing the PDV group, VPC and MPC of
' single rows or of every row in one PDV group, and then save the changes. When configured, the
' save also creates a ZPC warehouse document. SetData adds New_* working columns to the supplied
' article table and copies the stored values into them. From then on every edit touches only New_*
' cells, while the original columns keep the stored values for comparison. Each edit derives the
' paired price through the price calculation helpers and recolors the rows.
' StartOptions_SAVE_AND_EXIT builds the change lists from the unfiltered view, validates them,
' asks for confirmation and hands them to the database layer.
Imports Infragistics.Win

Public Class frm_Manag_CJENIK
    '################################################################################################ CLASS VARIABLES ####################

    Public Var_CurrentList_Obj As cls_osn_ARTIKAL_List

    ''' <summary>
    ''' Cache of PDV groups, loaded from the database the first time StartOption_IZMJENA_PDV_GRUPE
    ''' runs. Later group changes on the same form instance reuse it without another query, so
    ''' groups changed in the database meanwhile are not seen until a new form is created.
    ''' </summary>
    Private GRUPE_PDV_dtable As DataTable


    ''' <summary>
    ''' Checked by the FormClosing handler. StartOptions_SAVE_AND_EXIT sets it to False just before
    ''' closing, so a completed save closes without the exit question.
    ''' </summary>
    Public NeedMsgBoxOnExit As Boolean = True                                                                                             'kada je TRUE , prikazuje se msgbox yes/no prilikoim izlaza iz forme !
    ''' <summary>
    ''' Every changed article (PDV group, VPC or MPC), built by StartOptions_SAVE_AND_EXIT through
    ''' GetArtcles_For_IZMJENA_CIJENE. It is the list passed to the price-change write, and it stays
    ''' on the form after the save.
    ''' </summary>
    Public articlesFor_IZMJENA_CIJENE_DTable As DataTable
    ''' <summary>
    ''' Subset of the changed articles whose category ID is 1, built by GetArtcles_For_ZPC during
    ''' the save. When ZPC is enabled and this table has rows, it becomes the result table of the
    ''' inserted ZPC item.
    ''' </summary>
    Public articlesFor_ZPC_DTable As DataTable

    '################################################################################################ CLASS NEW ###########################
    Public Sub New()
        'poziva se prilikom stvaranja objekta klase - nove instance
        MyBase.New()
        ' InitializeComponent has to run before Display_GUI and SetAllStaticStrings because both
        ' set properties on designer-created controls. An exception anywhere in the constructor is
        ' only logged, so the form can still open partly styled.
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            Display_GUI()
            ' The search text starts empty. The KeyPress and KeyUp handlers append to and trim
            ' this label, and its text is what Grid_START_SEARCH_MAIN filters on.
            lbl_search.Text = ""

            SetAllStaticStrings()
            'ako je advanced search iskljucen , ne prikazujemo ove labele
            If varConfig_ADVANCED_SEARCH = False Then
                lbl_search_static.Visible = False
                lbl_search.Visible = False
            End If

            ' The border follows the toolbar configuration: FixedSingle gives a non-resizable
            ' frame, and None removes the frame and title bar.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064200" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '################################################################################################ CLASS EVENTS ########################
    Private Sub frm_Osnovno_ListBig_Artikli_Cjenik_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'prilikom zatvaranja pita korisnika da li zeli izaci
        Try
            ' After a successful save NeedMsgBoxOnExit is False, so the close goes ahead with the
            ' DialogResult the save set, without a question.
            If NeedMsgBoxOnExit = False Then Exit Sub
            Dim frm = New frm_Pub_MESSAGEBOX(str_frmCjeniklist_MsgBox_EXIT_ASK, Enum_MessageBox.MSG_QUESTION)
            frm.ShowDialog()
            ' On confirmation the result is forced to Cancel, whatever started the close. Escape,
            ' which sets OK, and the Cancel button both end with Cancel here. Within this form a
            ' close keeps OK only after StartOptions_SAVE_AND_EXIT has cleared NeedMsgBoxOnExit.
            ' Declining sets e.Cancel and keeps the form open with all unsaved edits in place.
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                'izlazimo ok
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                'ne izlazim
                e.Cancel = True
                Exit Sub
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064202" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The keyboard shortcuts mirror the touch buttons, so PC mode still reaches every option even
    ''' though Display_GUI hides those buttons. F10 and F11 open the shared calculator and calendar
    ''' forms. F4 and F7 are caught but do nothing.
    ''' </summary>
    Private Sub frm_Osnovno_ListBig_Artikli_Cjenik_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            'prihvat keycodova :

            Select Case e.KeyCode
                Case Keys.F2
                    'kliknut F2 : prikaz pitanja o redoslijedu tablice
                    StartOption_LISTA_ARTIKALA_REDOSLJED()
                Case Keys.F3
                    StartOption_LISTA_ARTIKALA_AUTO_PDV()
                Case Keys.F5
                    StartOption_IZMJENA_PDV_GRUPE()
                Case Keys.F6
                    StartOption_IZMJENA_VPC()
                Case Keys.F8
                    StartOptions_SAVE_AND_EXIT()
                Case Keys.F9
                    StartOption_SEARCH_BY_BARCODE()
                ' Enter edits the MPC of the active row, the same action as the MPC button.
                Case Keys.Return
                    StartOption_IZMJENA_MPC()
                ' Escape asks to close by setting DialogResult. The FormClosing handler then asks
                ' for confirmation and turns the result into Cancel.
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.F4
                Case Keys.F7
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064203" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub frm_Osnovno_ListBig_Artikli_Cjenik_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then Exit Sub

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064204" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '################################################################################################ CLASS FUNCTIONS #####################
    Public Sub SetData(ByVal InObj As cls_osn_ARTIKAL_List)

        'set property
        Try
            ' The list object is kept so that sorting, filtering and the Get* builders all work on
            ' the same Lista_DView the grid is bound to.
            Var_CurrentList_Obj = InObj

            'dodavanje novih kolona u tablicu :

            'nova pdv grupa :
            InObj.Lista_DTable.Columns.Add("New_PDV_ID", System.Type.GetType("System.Int32"))
            ' Five working columns (new PDV ID, name and percentage, new VPC, new MPC) are added
            ' to the caller's table itself, not to a copy. Adding a column name that already
            ' exists throws, so SetData must be called only once per table. The caller's table
            ' keeps these columns afterwards.
            InObj.Lista_DTable.Columns.Add("New_PDV_Name", System.Type.GetType("System.String"))
            InObj.Lista_DTable.Columns.Add("New_PDV_Postotak", System.Type.GetType("System.Double"))

            'nova VPC
            InObj.Lista_DTable.Columns.Add("New_VPC", System.Type.GetType("System.Double"))

            'nova MPC1 :
            InObj.Lista_DTable.Columns.Add("New_MPC", System.Type.GetType("System.Double"))

            'kopiranje starih vrijednosti u nove

            Dim i As Integer


            ' Each new column starts as a copy of its stored counterpart, so right after loading
            ' every row compares equal and none counts as changed. GetArtcles_For_IZMJENA_CIJENE
            ' therefore returns no rows until the user edits something.
            For i = 0 To InObj.Lista_DTable.Rows.Count - 1

                InObj.Lista_DTable.Rows.Item(i).Item("New_PDV_ID") = InObj.Lista_DTable.Rows.Item(i).Item("ar_pdv_fk")
                InObj.Lista_DTable.Rows.Item(i).Item("New_PDV_Name") = InObj.Lista_DTable.Rows.Item(i).Item("gpdv_name")
                InObj.Lista_DTable.Rows.Item(i).Item("New_PDV_Postotak") = InObj.Lista_DTable.Rows.Item(i).Item("gpdv_postotak")

                InObj.Lista_DTable.Rows.Item(i).Item("New_VPC") = InObj.Lista_DTable.Rows.Item(i).Item("ar_cijena_vpc")

                InObj.Lista_DTable.Rows.Item(i).Item("New_MPC") = InObj.Lista_DTable.Rows.Item(i).Item("ar_cijena_mpc_1")
            Next

            'punjenje tablice s init sortingom :

            Var_CurrentList_Obj.Lista_DView = Nothing
            ' The table's DefaultView is bound directly. RowFilter and Sort set on Lista_DView
            ' later change what the grid shows, and the Get* builders read the same filtered and
            ' sorted rows.
            Var_CurrentList_Obj.Lista_DView = InObj.Lista_DTable.DefaultView

            UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView
            ' Index 1 sorts by ar_sifra. Apply_GridListSort has to run after the DataSource is
            ' set, because it sorts the bound view and writes the sort label.
            Var_CurrentList_Obj.SortBy_Index = 1
            Apply_GridListSort()

        Catch ex As Exception
            ' Unlike most handlers in this form, a failure here is shown in a message box through
            ' the database error text helper as well as logged.
            Dim ErrorMsg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064205" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the language strings held in public variables to the title, labels, buttons and
    ''' F-key hints. It is called once from the constructor, so a later language change needs
    ''' another call.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            'set strings :

            Me.Text = str_frmCjeniklist_MainString
            lbl_main.Text = str_frmCjeniklist_MainString
            lbl_description.Text = str_frmCjeniklist_Description
            lbl_search_static.Text = str_frmARTIKLIlist_Search

            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_SearchBarCode.Text = str_Btn_BARKOD_PRETRAGA


            UltraButton_Izmjena_PDV_Grupe.Text = str_Btn_IZMJENA_PDV_GRUPE
            UltraButton_Izmjena_VPC.Text = str_Btn_IZMJENA_VPC_CIJENE
            UltraButton_Izmjena_MPC.Text = str_Btn_IZMJENA_MPC_CIJENE
            UltraButton_AutoChange_PDV.Text = str_Btn_AUTO_IZMJENA_PDV_GRUPE


            lab_F_options_1.Text = str_frmCjeniklist_Foption1_LISTA_ARTIKALA
            lab_F_options_2.Text = str_frmCjeniklist_Foption2_LISTA_ARTIKALA
            lab_F_options_3.Text = str_frmCjeniklist_Foption3_LISTA_ARTIKALA

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064206" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#################################API FUNKCIJE ###########################################
    Public Sub Apply_GridListSort()
        'public sub , primjenjuje trenutni sorting objekta Current object
        'prikazuje ga u gridu i u labeli forme
        Try
            ' SortBy_Index values 1, 2, 3 and 5 sort by code, name, MPC 1 and group name. Any
            ' other value leaves the view's current Sort, the description and the label unchanged.
            ' These indices must match CreateSortByList, because the sort dialog returns the
            ' SortIndex of the chosen row.
            Select Case Var_CurrentList_Obj.SortBy_Index
                Case 1
                    'sifra
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_sifra"
                    ' The list object's SortBy_Description and the on-screen label get the same
                    ' text, so the object and the form describe the same sort.
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA

                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA
                Case 2
                    'naziv
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_naziv"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV
                Case 3
                    'cijena
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_cijena_mpc_1"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_CIJENA
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_CIJENA
                Case 5
                    'grupa
                    Var_CurrentList_Obj.Lista_DView.Sort = "ga_name"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA
                    lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_GRUPA
            End Select

        Catch ex As Exception
            Dim ErrorMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064207" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the option table for the sort selection form. Index 4 is not offered, matching the
    ''' gap in Apply_GridListSort, and the SortIndex column is what
    ''' StartOption_LISTA_ARTIKALA_REDOSLJED reads back.
    ''' </summary>
    Public Function CreateSortByList() As DataTable

        Dim myTable As New DataTable
        myTable.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
        myTable.Columns.Add("SortByName", System.Type.GetType("System.String"))

        myTable.Rows.Add(1, str_SortBy_SIFRA)
        myTable.Rows.Add(2, str_SortBy_NAZIV)
        myTable.Rows.Add(3, str_SortBy_CIJENA)
        myTable.Rows.Add(5, str_SortBy_GRUPA)

        Return myTable

    End Function
    '##################################################################### PRIVATE FUNCTIONS #################################################

    Public Function GetSelectedArticle() As cls_osn_ARTIKAL_Item
        Try
            ' Returns Nothing when no row is active. It also returns Nothing, after logging, when
            ' reading any cell throws, for example on a missing column, so callers must check for
            ' Nothing.
            If UltraGrid_Main.ActiveRow Is Nothing Then
                'nema selektiranog artikla :
                Return Nothing
            End If

            ' Every field is read from the active row through the DB_To_APP conversion helpers.
            ' Prices and the PDV group come from the stored ar_* and gpdv_* columns, so the item
            ' does not reflect pending New_* edits.
            Dim myItem = New cls_osn_ARTIKAL_Item

            myItem.id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_id_pk").Value)
            myItem.sifra = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_sifra").Value)
            myItem.sifra_KPD = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_kpd_sifra").Value)
            myItem.barcode = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_barcode").Value)
            myItem.naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            myItem.jmj = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_jmj").Value)
            myItem.Kategorija_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kat_id_fk").Value)
            myItem.Kategorija_Name = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("syak_name").Value)

            myItem.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_pdv_fk").Value)
            myItem.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("gpdv_name").Value)
            myItem.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("gpdv_postotak").Value)

            myItem.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_vpc").Value)
            myItem.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_1").Value)
            myItem.cijena_mpc_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_2").Value)
            myItem.cijena_mpc_3 = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_cijena_mpc_3").Value)

            myItem.min_kol_skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_min_kol").Value)
            myItem.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_grupa_fk").Value)
            myItem.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ga_name").Value)

            myItem.povratna_naknada = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
            myItem.opis = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_description").Value)
            myItem.active = mod_convert_data_DB_To_APP_Get_BOOLEAN(UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value)
            myItem.index_color = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_color_index").Value)
            myItem.index_size = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_size_index").Value)
            myItem.kalo = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ar_kalo").Value)


            'povratna vrijednost:

            GetSelectedArticle = myItem

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064208" & vbNewLine & ex.ToString)
            GetSelectedArticle = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Recolors each grid row by comparing its stored PDV ID, VPC and MPC 1 with the New_* values.
    ''' Unchanged rows get the normal selected-row color. Changed rows get the error color when the
    ''' new MPC is below MPC 2 or MPC 3, and the OK color otherwise. At the end the row-activate
    ''' handler is called directly, so the highlight of the selected row picks up its new color.
    ''' </summary>
    Public Sub Redisplay_Row_ForeColor_Based_On_Change()
        'public sub , ponovno bojimo redove
        'promjena je nova vrijednost PDV grupe, VPC ili MPC

        Try
            Dim Row As UltraWinGrid.UltraGridRow
            ' Loops over the grid's rows, which follow the bound view. Rows hidden by a search
            ' filter are not recolored until the filter changes and this method runs again.
            For Each Row In UltraGrid_Main.Rows
                'inicijalizacija vrijednosti
                'MPC2 minimalna cijena po kojoj mozemo prodavati
                Dim new_MPC2 As Double = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Row.Cells("ar_cijena_mpc_2").Value), 2)
                'MPC3 - minimalna cijena po kojoj mozemo prodavati
                Dim new_MPC3 As Double = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Row.Cells("ar_cijena_mpc_3").Value), 2)

                'stara PDV grupa i nova PDV grupa
                Dim old_PDV_ID As Integer = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Row.Cells("ar_pdv_fk").Value), 2)
                ' All values are rounded to two decimals before comparing, so a difference below a
                ' cent does not count. A stored 10.004 and a new 10.00 both become 10.00, and the
                ' row stays unchanged.
                Dim old_VPC As Double = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Row.Cells("ar_cijena_vpc").Value), 2)
                Dim old_MPC As Double = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Row.Cells("ar_cijena_mpc_1").Value), 2)

                Dim new_PDV_ID As Integer = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Row.Cells("New_PDV_ID").Value), 2)
                Dim new_VPC As Double = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Row.Cells("New_VPC").Value), 2)
                Dim new_MPC As Double = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Row.Cells("New_MPC").Value), 2)

                'provjeravamo da li je bilo IKAKVE promjene u podacima :
                'ako je promjena (pdv i ili cijene), nova MPC ne smije biti manja od MPC2 ili od MPC3
                If old_PDV_ID = new_PDV_ID And old_VPC = new_VPC And old_MPC = new_MPC Then
                    'nema nikakve promjene , koristi se boja Grid selected row
                    Row.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                Else
                    ' Example: a new MPC of 9.50, with MPC 2 of 9.80 and MPC 3 of 9.00, fails the
                    ' MPC 2 check and gets the error color. Raising the new MPC to 9.80 makes both
                    ' comparisons false, and the row turns OK. An MPC 2 or MPC 3 of 0 never
                    ' triggers the error for a non-negative price.
                    If new_MPC < new_MPC2 Or new_MPC < new_MPC3 Then
                        'nova MPC je manja od MPC2 ili MPC3
                        Row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                    Else
                        Row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
                    End If
                End If
            Next

            'primjenjujem trenutnu selekciju , 
            UltraGrid_Main_AfterRowActivate(Nothing, Nothing)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064209" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '################################################################################################ START GUI PROPERTY SET ############

    Private Sub Display_GUI()
        'sub to display default GUI of this form
        'inicijalne vrijednosti GUI-a : 
        'new strings ; fonts, etc...
        Try
            ' Styling comes from the shared skin object and the SET_GUI_* helpers, then the layout
            ' splits by program type. PC mode hides the touch panels and buttons, while touch mode
            ' shows the buttons and hides the F-key hint labels.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'labels 
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_sortBy)
            SET_GUI_FORMS_LABEL_SORTBY(lbl_search_static)
            SET_GUI_FORMS_LABEL_MAIN(lbl_search)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_3)
            'grid
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            'ultra buttons
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SearchBarCode)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena_PDV_Grupe)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena_VPC)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena_MPC)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_AutoChange_PDV)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'button positions on form :
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' Docking to Fill lets the grid take the space freed by hiding the two button
                ' panels.
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Redoslijed.Visible = False
                UltraButton_SearchBarCode.Visible = False

                UltraButton_Izmjena_PDV_Grupe.Visible = False
                UltraButton_Izmjena_VPC.Visible = False
                UltraButton_Izmjena_MPC.Visible = False

                UltraButton_AutoChange_PDV.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_Keyboard.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                'f options za PC
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
                lab_F_options_3.Visible = True
            Else
                'PRIKAZ ZA TOUCH
                UltraButton_Redoslijed.Visible = True
                UltraButton_SearchBarCode.Visible = True

                UltraButton_Izmjena_PDV_Grupe.Visible = True
                UltraButton_Izmjena_VPC.Visible = True
                UltraButton_Izmjena_MPC.Visible = True

                UltraButton_AutoChange_PDV.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Keyboard.Visible = True
                UltraButton_Cancel.Visible = True


                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                'f options za touch ovaj label ne prikazujemo
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
                lab_F_options_3.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064210" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            'private  sub to redraw buttons on panel
            Dim nr_btn As Integer = 5
            Dim heigth_panel As Integer = Panel_Buttons_UpDown.Height
            ' Five equal slots are fitted into the panel height with four gaps between them.
            ' Example with a panel 500 high and a gap of 4: (500 - 16) / 5 = 96.8, and assigning
            ' this Double to an Integer rounds it to 97.
            Dim height_btn As Integer = (heigth_panel - (nr_btn - 1) * var_RazmakIzmedjuBotuna) / nr_btn

            'resize all height 
            UltraButton_page_up.Height = height_btn
            UltraButton_up.Height = height_btn
            UltraButton_down.Height = height_btn
            UltraButton_page_down.Height = height_btn
            UltraButton_Keyboard.Height = height_btn

            'redefine location
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            ' Each button starts one button height plus one gap below the previous one. With the
            ' numbers above, the tops are 0, 101, 202, 303 and 404.
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, height_btn + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * height_btn + 2 * var_RazmakIzmedjuBotuna)
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * height_btn + 3 * var_RazmakIzmedjuBotuna)
            UltraButton_Keyboard.Location = New Point(UltraButton_Keyboard.Location.X, 4 * height_btn + 4 * var_RazmakIzmedjuBotuna)

            ' The keyboard button takes whatever height remains, so rounding leaves neither a gap
            ' nor an overflow at the bottom. In the example that is 500 - 404 = 96.
            UltraButton_Keyboard.Height = heigth_panel - UltraButton_Keyboard.Location.Y
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064211" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim nr_btn As Integer = 8
            Dim width_panel As Integer = Panel_Bottom_Buttons.Width
            Dim height_panel As Integer = Panel_Bottom_Buttons.Height
            ' Eight buttons share the panel width with seven gaps. Example: a width of 800 and a
            ' gap of 4 give (800 - 28) / 8 = 96.5, which the Integer assignment rounds to the even
            ' value 96.
            Dim width_btn As Integer = (width_panel - (nr_btn - 1) * var_RazmakIzmedjuBotuna) / nr_btn

            '1. resize all buttons 

            UltraButton_Redoslijed.Width = width_btn
            UltraButton_SearchBarCode.Width = width_btn

            UltraButton_Izmjena_PDV_Grupe.Width = width_btn
            UltraButton_Izmjena_VPC.Width = width_btn
            UltraButton_Izmjena_MPC.Width = width_btn
            UltraButton_AutoChange_PDV.Width = width_btn
            UltraButton_OK.Width = width_btn
            UltraButton_Cancel.Width = width_btn


            '2. redefine all button locations
            UltraButton_Redoslijed.Location = New Drawing.Point(0, UltraButton_Redoslijed.Location.Y)
            ' Button n, counting from 0 to 7, is placed at n times (button width plus gap). The Y
            ' coordinate of each button is left as designed.
            UltraButton_SearchBarCode.Location = New Drawing.Point(width_btn + var_RazmakIzmedjuBotuna, UltraButton_SearchBarCode.Location.Y)

            UltraButton_Izmjena_PDV_Grupe.Location = New Drawing.Point(2 * width_btn + 2 * var_RazmakIzmedjuBotuna, UltraButton_Izmjena_PDV_Grupe.Location.Y)
            UltraButton_Izmjena_VPC.Location = New Drawing.Point(3 * width_btn + 3 * var_RazmakIzmedjuBotuna, UltraButton_Izmjena_VPC.Location.Y)
            UltraButton_Izmjena_MPC.Location = New Drawing.Point(4 * width_btn + 4 * var_RazmakIzmedjuBotuna, UltraButton_Izmjena_MPC.Location.Y)
            UltraButton_AutoChange_PDV.Location = New Drawing.Point(5 * width_btn + 5 * var_RazmakIzmedjuBotuna, UltraButton_AutoChange_PDV.Location.Y)
            UltraButton_OK.Location = New Drawing.Point(6 * width_btn + 6 * var_RazmakIzmedjuBotuna, UltraButton_OK.Location.Y)
            UltraButton_Cancel.Location = New Drawing.Point(7 * width_btn + 7 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' The Cancel button stretches to the panel edge to absorb rounding. In the example its
            ' X is 7 * 96 + 28 = 700, so its width becomes 100. The keyboard button belongs to the
            ' up/down panel and is not placed here.
            UltraButton_Cancel.Width = width_panel - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064212" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Pretraga_Resize(sender As Object, e As EventArgs) Handles Panel_Pretraga.Resize
        Try
            'sub to recalculate search panel location + size 
            lbl_search.Location = New Point(4 + Panel_Pretraga.Width / 2, 0)
            ' Both search labels hang off the middle of the panel: the value label starts 4 pixels
            ' right of center, and the caption ends 4 pixels left of it. A panel 400 wide puts the
            ' value at X 204 and the caption's right edge at 196.
            lbl_search_static.Location = New Point(Panel_Pretraga.Width / 2 - lbl_search_static.Width - 4, 0)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064712" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '################################################################################################ START GUI ULTRAGRID EVENTS ##########

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            'private sub provjerava da li je sto selektirano i na taj nacin odabire color row scheme
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Selects the active row and sets the selected-row background to that row's current
            ' fore color, so the highlight shows its change status, with black text on it.
            ' Redisplay_Row_ForeColor_Based_On_Change calls this directly with Nothing arguments,
            ' which are never read.
            UltraGrid_Main.ActiveRow.Selected = True
            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = UltraGrid_Main.ActiveRow.Appearance.ForeColor
            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064214" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' All columns first go through the helper that hides them. Only the columns configured
        ' below are shown again, so ar_id_pk, the PDV IDs and New_PDV_Postotak stay in the data
        ' but are not displayed.
        Try
            'prvo sve kolone postavljam nevidljive
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            'iskljucen header banda

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            'primjenjujem layout
            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = GradientStyle.None

            ' Stored values come first (MPC 2, MPC 3, current VPC, PDV group, MPC 1), followed by
            ' the new VPC, PDV group and MPC, so each edit can be compared side by side. Price
            ' columns use the standard N2 two-decimal format.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA_SHORT, "", 40, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 170, HAlign.Left, HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 40, HAlign.Right, HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "syak_name", str_GridHeader_KATEGORIJA_SHORT, "", 60, HAlign.Right, HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA, "", 70, HAlign.Right, HAlign.Right, 4)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_povratna_naknada", str_GridHeader_POVR_NAK_1 & vbNewLine & str_GridHeader_POVR_NAK_2, "N2", 50, HAlign.Right, HAlign.Right, 5)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_2", str_GridHeader_MPC_2, "N2", 70, HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_3", str_GridHeader_MPC_3, "N2", 70, HAlign.Right, HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_vpc", str_GridHeader_TRENUTNA_VPC_1 & vbNewLine & str_GridHeader_TRENUTNA_VPC_2, "N2", 90, HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_TRENUTNA_PDV_GRUPA_1 & vbNewLine & str_GridHeader_TRENUTNA_PDV_GRUPA_2, "", 90, HAlign.Right, HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_TRENUTNA_MPC_1 & vbNewLine & str_GridHeader_TRENUTNA_MPC_2, "N2", 90, HAlign.Right, HAlign.Right, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "New_VPC", str_GridHeader_NOVA_VPC_1 & vbNewLine & str_GridHeader_NOVA_VPC_2, "N2", 90, HAlign.Right, HAlign.Right, 11)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "New_PDV_Name", str_GridHeader_NOVA_PDV_GRUPA_1 & vbNewLine & str_GridHeader_NOVA_PDV_GRUPA_2, "", 90, HAlign.Right, HAlign.Right, 12)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "New_MPC", str_GridHeader_NOVA_MPC_1 & vbNewLine & str_GridHeader_NOVA_MPC_2, "N2", 90, HAlign.Right, HAlign.Right, 13)

            ' The caption shows the row count at layout time. Search, barcode search and save
            ' refresh it with a different caption string.
            UltraGrid_Main.Text = str_frmCjeniklist_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064215" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '################################################################################################ START GUI ULTRAGRID SEARCH ##########
    Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)
        'start search main row in the grid based on search text 
        ' using two method , advanced = filter by name or code
        'simple search only using principal search propperty
        Try
            ' In advanced mode the typed text filters the bound view on name or code. Otherwise no
            ' filter is set, and the helper only moves the selection to a row by name text. Rows
            ' are recolored in both cases.
            If varConfig_ADVANCED_SEARCH = True Then
                'ADVANCED SEARCH
                Dim filter_text As String = Replace(Replace(Replace(Replace(search_text, "'", "''"), "[", "[[]"), "*", "[*]"), "%", "[%]")
                ' Quotes are doubled, and bracket and wildcard characters are wrapped in brackets,
                ' so they match literally in the DataView filter. For example, 50% becomes 50[%]
                ' and it's becomes it''s. The result is a substring match anywhere in ar_naziv or
                ' ar_sifra.
                Var_CurrentList_Obj.Lista_DView.RowFilter = "ar_naziv Like'%" & filter_text & "%'" & "OR ar_sifra LIKE'%" & filter_text & "%'"
                ' After filtering, the caption shows how many rows remain visible.
                UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count
            Else
                'SIMPLE SEARCH , only for principal search propperty :
                mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ar_naziv", search_text)
            End If
            Redisplay_Row_ForeColor_Based_On_Change()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30032002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            'kod advanced search dodajemo znak u tekst pretrage
            'inace selektiramo red po prvom slovu
            If varConfig_ADVANCED_SEARCH = True Then
                ' Control characters such as Backspace are not appended here; Backspace is handled
                ' on KeyUp instead. Each printable key reruns the search on the whole accumulated
                ' text.
                If Char.IsControl(e.KeyChar) = False Then
                    lbl_search.Text = lbl_search.Text & e.KeyChar.ToString
                    Grid_START_SEARCH_MAIN(lbl_search.Text)
                End If
            Else
                ' Without advanced search, a key press only jumps to a row by that character in
                ' the name and builds no search string.
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30032005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_KeyUp(sender As Object, e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            If varConfig_ADVANCED_SEARCH = True Then
                'backspace regulacija za advanced search
                Select Case e.KeyValue
                    ' Key value 8 is Backspace. The empty check keeps Substring from getting a
                    ' length of -1. Otherwise the last character is dropped and the filter is
                    ' applied again, so deleting down to empty text leaves a pattern that matches
                    ' any name or code.
                    Case 8
                        'backspace key press
                        If lbl_search.Text = "" Then Exit Sub
                        lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                        Grid_START_SEARCH_MAIN(lbl_search.Text)
                End Select
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("30032004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Function GetArtcles_For_ZPC() As DataTable
        'return DTable struct for ZPC
        'populated with articles of category 1 where pdv groupe or prices are changed
        Dim myDtable As DataTable = mod_datatables_empty_Get_ZPC()

        'prolazimo redom kroz sve artikle
        Dim i As Integer
        Dim old_PDV_ID As Integer
        Dim old_VPC As Double
        Dim old_MPC As Double
        Dim new_PDV_ID As Integer
        Dim new_VPC As Double
        Dim new_MPC As Double
        Dim kategorija_ID As Double

        ' Walks the bound view, not the table, so rows hidden by a search filter would be left
        ' out; StartOptions_SAVE_AND_EXIT clears RowFilter before calling this. A row is added
        ' only when ar_kat_id_fk equals 1 and its PDV ID, VPC or MPC 1 differs after two-decimal
        ' rounding.
        For i = 0 To Var_CurrentList_Obj.Lista_DView.Count - 1
            old_PDV_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentList_Obj.Lista_DView(i).Item("ar_pdv_fk")), 2)
            old_VPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_vpc")), 2)
            old_MPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_1")), 2)

            new_PDV_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentList_Obj.Lista_DView(i).Item("New_PDV_ID")), 2)
            new_VPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("New_VPC")), 2)
            new_MPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("New_MPC")), 2)

            kategorija_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentList_Obj.Lista_DView(i).Item("ar_kat_id_fk")), 2)

            'uvjet za uvođenje u ZPC 
            'A - smiju se voditi na ZPC samo artikli vodjeni u Skladistu
            'B - ako se mjenjaju cijene ili PDV grupa onda se artikl mora zavesti u ZPC
            If kategorija_ID = 1 Then
                If old_PDV_ID = new_PDV_ID And old_VPC = new_VPC And old_MPC = new_MPC Then
                    'nema promjene cijene ni pdv grupe
                Else
                    ' Rows.Add fills columns by position. The order here must match the columns of
                    ' mod_datatables_empty_Get_ZPC: ID, name, MPC 2, MPC 3, old PDV ID, old VPC,
                    ' old MPC, new PDV ID, new VPC, new MPC, then five DBNull values.
                    ' GetArtcles_For_ZPC_WithWrong_MPC23 reads these positions back by their pcs_
                    ' column names.
                    myDtable.Rows.Add(Var_CurrentList_Obj.Lista_DView(i).Item("ar_id_pk"), Var_CurrentList_Obj.Lista_DView(i).Item("ar_naziv"),
                                      Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_2"),
                                      Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_3"), Var_CurrentList_Obj.Lista_DView(i).Item("ar_pdv_fk"),
                                      Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_vpc"), Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_1"),
                                      Var_CurrentList_Obj.Lista_DView(i).Item("New_PDV_ID"), Var_CurrentList_Obj.Lista_DView(i).Item("New_VPC"),
                                      Var_CurrentList_Obj.Lista_DView(i).Item("New_MPC"), System.DBNull.Value, System.DBNull.Value, System.DBNull.Value, System.DBNull.Value, System.DBNull.Value)
                End If
            End If
        Next

        Return myDtable

    End Function
    Public Function GetArtcles_For_IZMJENA_CIJENE() As DataTable
        'return DTable struct for price change
        'populated with articles where pdv groupe or prices are changed
        Dim myDtable As DataTable = mod_datatables_empty_Get_ZPC()

        'prolazimo redom kroz sve artikle
        Dim i As Integer
        Dim old_PDV_ID As Integer
        Dim old_VPC As Double
        Dim old_MPC As Double
        Dim new_PDV_ID As Integer
        Dim new_VPC As Double
        Dim new_MPC As Double
        Dim kategorija_ID As Double

        For i = 0 To Var_CurrentList_Obj.Lista_DView.Count - 1
            old_PDV_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentList_Obj.Lista_DView(i).Item("ar_pdv_fk")), 2)
            old_VPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_vpc")), 2)
            old_MPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_1")), 2)

            new_PDV_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentList_Obj.Lista_DView(i).Item("New_PDV_ID")), 2)
            new_VPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("New_VPC")), 2)
            new_MPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(Var_CurrentList_Obj.Lista_DView(i).Item("New_MPC")), 2)

            kategorija_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentList_Obj.Lista_DView(i).Item("ar_kat_id_fk")), 2)

            ' Same walk and comparison as GetArtcles_For_ZPC, but without the category test, so
            ' every changed article is returned whatever its category. It uses the same ZPC table
            ' structure, so the MPC check can read it by the same column names.
            If old_PDV_ID = new_PDV_ID And old_VPC = new_VPC And old_MPC = new_MPC Then
                'preskacemo artikl jer nema promjene cijene ni pdv grupe
                Continue For
            End If
            myDtable.Rows.Add(Var_CurrentList_Obj.Lista_DView(i).Item("ar_id_pk"), Var_CurrentList_Obj.Lista_DView(i).Item("ar_naziv"),
                              Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_2"),
                              Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_3"), Var_CurrentList_Obj.Lista_DView(i).Item("ar_pdv_fk"),
                              Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_vpc"), Var_CurrentList_Obj.Lista_DView(i).Item("ar_cijena_mpc_1"),
                              Var_CurrentList_Obj.Lista_DView(i).Item("New_PDV_ID"), Var_CurrentList_Obj.Lista_DView(i).Item("New_VPC"),
                              Var_CurrentList_Obj.Lista_DView(i).Item("New_MPC"), System.DBNull.Value, System.DBNull.Value, System.DBNull.Value, System.DBNull.Value, System.DBNull.Value)

        Next

        Return myDtable

    End Function
    Public Function GetArtcles_For_ZPC_WithWrong_MPC23(ByVal inDTable As DataTable) As DataTable
        'primamo tablicu artikala za izmjenu cijena i provjeravamo da li je nova cijena manja od mpc2 ili mpc3
        Dim myDtable As DataTable = mod_datatables_empty_Get_ZPC_WITH_WRONG_MPC23()


        'prolazimo redom kroz sve artikle
        Dim i As Integer

        Dim old_MPC2 As Double
        Dim old_MPC3 As Double

        Dim old_PDV_ID As Integer
        Dim old_VPC As Double
        Dim old_MPC As Double

        Dim new_PDV_ID As Integer
        Dim new_VPC As Double
        Dim new_MPC As Double

        ' Checks each row of the given table, which must have the ZPC table's column names. Only
        ' the new MPC is tested, against MPC 2 and MPC 3, all rounded to two decimals. The other
        ' values are copied unchanged into the result.
        For i = 0 To inDTable.Rows.Count - 1

            old_MPC2 = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(i).Item("ar_cijena_mpc_2")), 2)
            old_MPC3 = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(i).Item("ar_cijena_mpc_3")), 2)

            old_PDV_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(inDTable.Rows(i).Item("pcs_ar_old_pdv_id")), 2)
            old_VPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(i).Item("pcs_ar_old_price_vpc")), 2)
            old_MPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(i).Item("pcs_ar_old_price_mpc")), 2)

            new_PDV_ID = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_INTEGER(inDTable.Rows(i).Item("pcs_ar_new_pdv_id")), 2)
            new_VPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(i).Item("pcs_ar_new_price_vpc")), 2)
            new_MPC = mod_public_ROUND_DOUBLE(mod_convert_data_DB_To_APP_Get_DOUBLE(inDTable.Rows(i).Item("pcs_ar_new_price_mpc")), 2)


            ' Example: a new MPC of 12.49 with an MPC 2 of 12.50 gives 12.49 < 12.50, so the
            ' article is listed; a new MPC of 12.50 is not listed. The result table comes from a
            ' separate empty-table helper and gets ten values, without the five trailing columns
            ' of the ZPC table.
            If new_MPC < old_MPC2 Or new_MPC < old_MPC3 Then
                myDtable.Rows.Add(inDTable.Rows(i).Item("pcs_ar_id_fk"), inDTable.Rows(i).Item("ar_naziv"),
                                  inDTable.Rows(i).Item("ar_cijena_mpc_2"),
                                  inDTable.Rows(i).Item("ar_cijena_mpc_3"), inDTable.Rows(i).Item("pcs_ar_old_pdv_id"),
                                  inDTable.Rows(i).Item("pcs_ar_old_price_vpc"), inDTable.Rows(i).Item("pcs_ar_old_price_mpc"),
                                  inDTable.Rows(i).Item("pcs_ar_new_pdv_id"), inDTable.Rows(i).Item("pcs_ar_new_price_vpc"),
                                  inDTable.Rows(i).Item("pcs_ar_new_price_mpc"))
            End If
        Next

        Return myDtable

    End Function

    '##################################################################################################################################################################################################

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_page_down.Click
        'name of a button odredjuje navigaciju u gridu
        Try
            Dim InBtn As Infragistics.Win.Misc.UltraButton
            InBtn = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name is what the navigation helper receives, so renaming these buttons
            ' in the designer changes what the helper is given.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, InBtn.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064213" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Izmjena_VPC.Click, UltraButton_Izmjena_PDV_Grupe.Click, UltraButton_Izmjena_MPC.Click, UltraButton_SearchBarCode.Click, UltraButton_Redoslijed.Click, UltraButton_AutoChange_PDV.Click, UltraButton_OK.Click, UltraButton_Cancel.Click
        'private sub , akcija ovisi o imenu buttona
        Try
            Dim InBtn = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Dispatch is by the control's Name string, so a renamed button falls through the
            ' Select and does nothing. Each case calls the same method as its keyboard shortcut.
            ' Cancel sets the result to Cancel directly, and FormClosing still asks before the
            ' form closes.
            Select Case InBtn.Name
                Case "UltraButton_Redoslijed" : StartOption_LISTA_ARTIKALA_REDOSLJED()
                Case "UltraButton_SearchBarCode" : StartOption_SEARCH_BY_BARCODE()

                Case "UltraButton_Izmjena_PDV_Grupe" : StartOption_IZMJENA_PDV_GRUPE()
                Case "UltraButton_Izmjena_VPC" : StartOption_IZMJENA_VPC()
                Case "UltraButton_Izmjena_MPC" : StartOption_IZMJENA_MPC()
                Case "UltraButton_AutoChange_PDV" : StartOption_LISTA_ARTIKALA_AUTO_PDV()

                Case "UltraButton_OK" : StartOptions_SAVE_AND_EXIT()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064216" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        'keyboard click event
        Try
            'set data
            memFrm_Touch_Keyboard_FULL.SetData("", 50, str_frmARTIKLIlist_KeyboardMsg)
            ' The on-screen keyboard opens empty. On OK its text replaces the whole search text
            ' instead of appending to it, and the search runs once.
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                Grid_START_SEARCH_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064217" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '################################################ option start clicked : ############################

    Public Sub StartOption_LISTA_ARTIKALA_REDOSLJED()
        'public sub , pokrece formu koja nudi opcije sortiranja redoslijeda artikala
        Try
            ' The selection form is filled from CreateSortByList. On OK, the SortIndex of the
            ' chosen row becomes the list's sort index, and Apply_GridListSort applies it to the
            ' view and the label. Cancel leaves the sort unchanged.
            Dim frm As New frm_Pub_LIST_SELECT_SORTBY
            frm.SetData(CreateSortByList())
            frm.ShowDialog()
            If frm.DialogResult = DialogResult.OK Then
                Var_CurrentList_Obj.SortBy_Index = frm.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If
        Catch ex As Exception
            Dim ErrorMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064219" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_SEARCH_BY_BARCODE()
        'public sub
        'otvara search barcode formu i selektira artikl po barkodu ili sifri
        'pokazuje poruku ako artikl ne postoji
        Try
            'skidamo filter
            lbl_search.Text = ""
            ' The search filter is removed first so that the barcode or code lookup can reach
            ' every article, and the search label is cleared to match. Refresh and DoEvents
            ' repaint the grid before the modal search form opens.
            Var_CurrentList_Obj.Lista_DView.RowFilter = ""
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count
            Me.Refresh()
            Windows.Forms.Application.DoEvents()

            Dim frm = New frm_Osnovno_ARTIKLI_BARCODE_Search()
            frm.ShowDialog()
            If frm.DialogResult = DialogResult.OK Then
                Dim InBarCode As String = frm.CurrentBarCode
                Dim InSifra As String = frm.CurrentSifra
                ' With both fields empty nothing is searched. The barcode is tried first when
                ' given. The code is tried when the barcode was empty or not found, and the timed
                ' error message appears only when both fail.
                If InBarCode = "" And InSifra = "" Then Exit Sub
                Dim ResultBool As Boolean = False


                If InBarCode <> "" Then
                    'Selektiram row 
                    ResultBool = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_barcode", InBarCode)
                End If

                'selektiram artikl po sifri - ako nije nadjen po barkodu

                If ResultBool = False Then
                    ResultBool = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_sifra", InSifra)
                End If

                'nakon sve pretrage ne postoji artikl
                If ResultBool = False Then
                    Dim msgbox As New frm_Pub_MESSAGEBOX_TIMER(str_frmARTIKLIlist_ArticleWithBarCodeDontExists, Enum_MessageBox.MSG_ERROR)
                    msgbox.ShowDialog()
                End If

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3330667600023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA_VPC()
        'promjena VPC cijene
        Try

            ' Starts from the row's current New_* values, so repeated edits build on earlier ones
            ' and the stored columns stay untouched. Nothing happens without an active row.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            'prima od usera novu vrijednost
            Dim Ar_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            Dim povrat_nak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
            Dim InVPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_VPC").Value)
            Dim InPDVPostotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_PDV_Postotak").Value)
            Dim InMPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_MPC").Value)

            ' PC mode asks through the number input form, and touch mode through the shared touch
            ' number keyboard. Both paths end the same way, and Cancel leaves the row unchanged.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim keybForm As New frm_Input_NUMBER(str_frmCjeniklist_Keyboard_Insert_VPC, InVPC, Enum_InsertNumber.NR_DOUBLE)
                keybForm.ShowDialog()
                If keybForm.DialogResult = DialogResult.OK Then
                    ' After a new VPC is entered, the MPC is recalculated from it with the row's
                    ' new PDV percentage and its povratna naknada value, so the pair follows the
                    ' PDV group chosen last.
                    InVPC = keybForm.newValue
                    'racunam novi MPC
                    InMPC = mod_kalkulacija_cijena_Get_MPC_From_VPC(InVPC, InPDVPostotak, povrat_nak)
                Else
                    'otkazano
                    Exit Sub
                End If
            Else
                'pokrecemo keyboard formu za unos double vrijednosti

                memFrm_Touch_Keyboard_NUMBER.SetData(InVPC, str_frmCjeniklist_Keyboard_Insert_VPC, False)
                memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                If memFrm_Touch_Keyboard_NUMBER.DialogResult = DialogResult.OK Then
                    'ok
                    InVPC = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                    'racunam novi MPC
                    InMPC = mod_kalkulacija_cijena_Get_MPC_From_VPC(InVPC, InPDVPostotak, povrat_nak)
                Else
                    'otkazano
                    Exit Sub
                End If
            End If

            'novi vpc update : 
            UltraGrid_Main.ActiveRow.Cells("New_VPC").Value = InVPC

            'novi mpc update : 
            UltraGrid_Main.ActiveRow.Cells("New_MPC").Value = InMPC

            'ponovo bojimo redove u gridu
            Redisplay_Row_ForeColor_Based_On_Change()
            ' The grid cells are written before recoloring, so the comparison sees the new values.
            ' The log entry records the name and the new VPC with two decimals and group
            ' separators, for example 1234.5 as 1,234.50 under a culture that groups with commas.
            mod_activity_INSERT_ACTIVITY("Izmjena VPC cijene artikla u cjeniku", Ar_naziv & "   Nova VPC: " & InVPC.ToString("####,##0.00") & ".")
        Catch ex As Exception
            Dim ErrorMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064220" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA_MPC()
        'promjena MPC cijene
        Try

            ' Mirror of StartOption_IZMJENA_VPC: the user enters the MPC, and the VPC is derived
            ' from it with mod_kalkulacija_cijena_Get_VPC_From_MPC, using the row's new PDV
            ' percentage and povratna naknada.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            'prima od usera novu vrijednost
            Dim Ar_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            Dim povrat_nak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
            Dim InVPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_VPC").Value)
            Dim InPDVPostotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_PDV_Postotak").Value)
            Dim InMPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_MPC").Value)
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Dim keybForm As New frm_Input_NUMBER(str_frmCjeniklist_Keyboard_Insert_MPC, InMPC, Enum_InsertNumber.NR_DOUBLE)
                keybForm.ShowDialog()
                If keybForm.DialogResult = DialogResult.OK Then
                    InMPC = keybForm.newValue
                    InVPC = mod_kalkulacija_cijena_Get_VPC_From_MPC(InMPC, InPDVPostotak, povrat_nak)
                Else
                    'otkazano
                    Exit Sub
                End If
            Else
                'pokrecemo keyboard formu za unos double vrijednosti
                memFrm_Touch_Keyboard_NUMBER.SetData(InMPC, str_frmCjeniklist_Keyboard_Insert_MPC, False)
                memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                If memFrm_Touch_Keyboard_NUMBER.DialogResult = DialogResult.OK Then
                    'ok
                    InMPC = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                    'racunam novi VPC
                    InVPC = mod_kalkulacija_cijena_Get_VPC_From_MPC(InMPC, InPDVPostotak, povrat_nak)
                Else
                    'otkazano
                    Exit Sub
                End If
            End If

            'novi vpc update : 
            UltraGrid_Main.ActiveRow.Cells("New_VPC").Value = InVPC

            'novi mpc update : 
            UltraGrid_Main.ActiveRow.Cells("New_MPC").Value = InMPC

            'ponovo bojimo redove u gridu
            Redisplay_Row_ForeColor_Based_On_Change()
            ' Both New_VPC and New_MPC are written even though only one was entered, so the
            ' derived VPC replaces any VPC entered earlier for this row.
            mod_activity_INSERT_ACTIVITY("Izmjena MPC cijene artikla u cjeniku", Ar_naziv & "   Nova MPC: " & InMPC.ToString("####,##0.00") & ".")
        Catch ex As Exception
            Dim ErrorMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064221" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA_PDV_GRUPE()
        Try
            ' Changing the PDV group keeps the row's new MPC fixed and recomputes the new VPC from
            ' it. The group's ID, name and percentage are all copied, so later VPC and MPC edits
            ' use the new percentage.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            'dohvat PDV grupa iz baze

            If GRUPE_PDV_dtable Is Nothing Then
                ' Loaded once per form instance. If loading throws, the catch shows the database
                ' error and the cache stays Nothing, so the next call tries again.
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA()
            End If

            'dijalog za odabir nove pdv grupe
            Dim childFr As New frm_Pub_LIST_SELECT_SMALL
            childFr.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            childFr.SetData(GRUPE_PDV_dtable)
            childFr.ShowDialog()

            ' sel_SortByRow holds the picked row. Its gpdv_id_pk, gpdv_name and gpdv_postotak
            ' cells are read, so the PDV table must provide those columns.
            If childFr.DialogResult = DialogResult.OK Then
                'User je dialog potvrdio, u childFr.sel_SortByRow je user selektiran row !
                Dim Ar_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)

                Dim Ar_noviID As String = mod_convert_data_DB_To_APP_Get_INTEGER(childFr.sel_SortByRow.Cells("gpdv_id_pk").Value)
                Dim Ar_noviNaziv As String = mod_convert_data_DB_To_APP_Get_TEXT(childFr.sel_SortByRow.Cells("gpdv_name").Value)
                Dim Ar_noviPostotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(childFr.sel_SortByRow.Cells("gpdv_postotak").Value)

                'novi porez update : 
                UltraGrid_Main.ActiveRow.Cells("New_PDV_ID").Value = Ar_noviID
                UltraGrid_Main.ActiveRow.Cells("New_PDV_Name").Value = Ar_noviNaziv
                UltraGrid_Main.ActiveRow.Cells("New_PDV_Postotak").Value = Ar_noviPostotak

                'racunam novu VPC cijenu iz MPC i novog postotka PDV-a
                Dim povrat_nak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("ar_povratna_naknada").Value)
                ' The MPC used is New_MPC, so an MPC entered earlier survives the group change,
                ' and only the VPC moves.
                Dim NewMPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("New_MPC").Value)

                'nova ArticleVPC

                Dim NewArticleVPC As Double = mod_kalkulacija_cijena_Get_VPC_From_MPC(NewMPC, Ar_noviPostotak, povrat_nak)

                'update u grid
                UltraGrid_Main.ActiveRow.Cells("New_VPC").Value = NewArticleVPC

                'ponovo bojimo redove u gridu
                Redisplay_Row_ForeColor_Based_On_Change()

                mod_activity_INSERT_ACTIVITY("Izmjena PDV grupe artikla u cjeniku", Ar_naziv & "   Nova PDV grupa: " & Ar_noviNaziv & ".")
            End If
        Catch ex As Exception
            Dim ErrorMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064222" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LISTA_ARTIKALA_AUTO_PDV()
        'public sub koji prima novu pdv grupu i primjenjuje je za sve artikle sa odabranom trenutnom pdv grupom

        Try
            'ovdje ulazi u autopdv formu , 
            Dim childFr As New frm_Manag_CJENIK_POREZ_AUTO
            childFr.ShowDialog()

            ' The auto form supplies the current PDV group, the new PDV group and a calculation
            ' index. Any result other than OK leaves every row unchanged.
            If childFr.DialogResult <> DialogResult.OK Then
                'dialog canceled
                Exit Sub
            End If

            Me.Refresh()
            Windows.Forms.Application.DoEvents()

            'nacin izracuna :
            Dim Scope As Integer = childFr.var_Calculation_Index

            ' porez_ID_current is compared with each row's New_PDV_ID, not the stored ar_pdv_fk.
            ' Rows already moved to another group by hand are therefore matched by their new
            ' group.
            Dim porez_ID_current As Integer = childFr.var_porez_ID_current
            Dim porez_ID_new As Integer = childFr.var_porez_ID_new
            Dim porez_NAME_new As String = childFr.var_porez_NAME_new
            Dim porez_POSTOTAK_new As Double = childFr.var_porez_POSTOTAK_new

            'ostale deklaracije
            Dim i As Integer
            ' Iterates the grid rows, which follow the bound view, so with a search filter active
            ' only the visible rows are changed.
            Dim ultimo As Integer = UltraGrid_Main.Rows.Count
            Dim counter As Integer = 0

            Dim CurrentID As Integer


            For i = 0 To ultimo - 1

                ' The cell is read as a Double and stored in an Integer. The column holds Int32
                ' values, so the comparison is on the same whole number.
                CurrentID = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(i).Cells("New_PDV_ID").Value)

                'da li je isti PDV kao current porez?

                If CurrentID = porez_ID_current Then
                    'novi pdv update : 

                    UltraGrid_Main.Rows(i).Cells("New_PDV_ID").Value = porez_ID_new
                    UltraGrid_Main.Rows(i).Cells("New_PDV_Name").Value = porez_NAME_new
                    UltraGrid_Main.Rows(i).Cells("New_PDV_Postotak").Value = porez_POSTOTAK_new
                    'brojac
                    counter += 1

                    ' Scope 1 keeps the new MPC and derives the VPC from the new percentage. Any
                    ' other value keeps the new VPC and derives the MPC. These are the same
                    ' calculations the single-row edit methods use.
                    If Scope = 1 Then
                        'MPC ostaje ista , racunamo novu VPC :
                        Dim pov_naknada As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(i).Cells("ar_povratna_naknada").Value)
                        Dim NewMPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(i).Cells("New_MPC").Value)
                        Dim NewVPC As Double = mod_kalkulacija_cijena_Get_VPC_From_MPC(NewMPC, porez_POSTOTAK_new, pov_naknada)
                        'update
                        UltraGrid_Main.Rows(i).Cells("New_VPC").Value = NewVPC
                    Else
                        'VPC ostaje ista , racunamo novu MPC :
                        Dim pov_naknada As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(i).Cells("ar_povratna_naknada").Value)
                        Dim NewVPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(i).Cells("New_VPC").Value)
                        Dim NewMPC As Double = mod_kalkulacija_cijena_Get_MPC_From_VPC(NewVPC, porez_POSTOTAK_new, pov_naknada)
                        'update
                        UltraGrid_Main.Rows(i).Cells("New_MPC").Value = NewMPC

                    End If

                End If
                'ponovo bojimo redove u gridu
                Redisplay_Row_ForeColor_Based_On_Change()
            Next

            ' One log entry covers the whole run and records the old and new group names from the
            ' auto form.
            mod_activity_INSERT_ACTIVITY("Auto izmjena PDV grupe u cjeniku", "Stara PDV grupa: " & childFr.var_porez_NAME_current & ",   Nova PDV grupa: " & childFr.var_porez_NAME_new & ".")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064223" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The steps run in order: clear the filter, and build the change and ZPC lists from the full
    ''' view. Stop if nothing changed, or list and stop on any new MPC below MPC 2 or MPC 3.
    ''' Optionally read stock for the ZPC articles. Then ask for confirmation, insert the ZPC
    ''' document, write the price changes and close with OK.
    ''' </summary>
    Public Sub StartOptions_SAVE_AND_EXIT()
        'public sub

        Try
            'skidamo filter
            lbl_search.Text = ""
            ' RowFilter must be empty before the Get* builders run, because they read the bound
            ' view, and a leftover search would leave edited rows out of the save.
            Var_CurrentList_Obj.Lista_DView.RowFilter = ""
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count
            Me.Refresh()
            Windows.Forms.Application.DoEvents()
            '##################################################
            articlesFor_IZMJENA_CIJENE_DTable = GetArtcles_For_IZMJENA_CIJENE()
            articlesFor_ZPC_DTable = GetArtcles_For_ZPC()

            ' The MPC check runs on all changed articles, not only the ZPC subset, so an article
            ' of any category can block the save.
            Dim articlesFor_ZPC_With_Wrong_MPC23_DTable As DataTable = GetArtcles_For_ZPC_WithWrong_MPC23(articlesFor_IZMJENA_CIJENE_DTable)

            ' No changed rows means no edits were made, or every edit rounds back to the stored
            ' values. The form stays open.
            If articlesFor_IZMJENA_CIJENE_DTable.Rows.Count = 0 Then
                'Nemam ni jedan artikl za obradu !
                Dim frm_msgbox As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.str_frmCjeniklist_MsgBox_IZMJENA_CIJENA_STOPPED_NoArticles, Enum_MessageBox.MSG_ERROR)
                frm_msgbox.ShowDialog()
                Exit Sub
            End If

            '##################################################
            'ako postoje artikli sa MPC manjom od MPC2 ili MPC3 , prikazujemo ih i prekidamo

            If articlesFor_ZPC_With_Wrong_MPC23_DTable.Rows.Count <> 0 Then
                ' Articles with a too-low MPC are only shown. The save stops before anything is
                ' written, and the form stays open so they can be corrected.
                Dim frm As New frm_Pub_LIST_RESULT(False, 14, False)
                frm.SetData(Enum_InfoWithList.ARTIKLI_SA_MPC23_GRESKAMA_CJENIK, articlesFor_ZPC_With_Wrong_MPC23_DTable, str_frmCjeniklist_MPC23_ERR_MAIN, str_frmCjeniklist_MPC23_ERR_DESCRIPTION)
                frm.ShowDialog()
                Exit Sub
            End If

            '##################################################
            'ako je skladiste ZPC ukljuceno i ima artikala za ZPC , dohvacamo stanje skladista
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC = True Then
                ' Stock is fetched only when ZPC is enabled and there are changed category-1
                ' articles. The period runs from 1 January of the current business year to now.
                If articlesFor_ZPC_DTable.Rows.Count <> 0 Then
                    '##################################################
                    'DOHVAT STANJA SKLADISTA :
                    Dim InObj As New cls_rest_DATATABLE_WITH_PERIOD
                    InObj.DateStart = New Date(var_Config_DBASE.CurrentBussinessYear, 1, 1)
                    InObj.DateEnd = Now
                    InObj.DTable = articlesFor_ZPC_DTable
                    Dim frm__dbWait_GET_Stanje As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.STANJE_SKLADISTA_ZA_ZPC, var_DatabaseObject, mod_LANGUAGE.frm_Primka_DBWAIT_GET_STANJE, InObj)
                    frm__dbWait_GET_Stanje.ShowDialog()

                    ' The wait form returns a result object, and each row of its DTable gets a
                    ' pcs_info text from its stock quantity: zero or positive gets the creation
                    ' text, and negative gets the not-allowed text.
                    Dim StanjeZaZZR = CType(frm__dbWait_GET_Stanje.v_ResultObj, cls_rest_DATATABLE_WITH_PERIOD)

                    Dim i As Integer
                    Dim ultimo_i As Integer = StanjeZaZZR.DTable.Rows.Count

                    Dim Kolicina As Double
                    For i = 0 To ultimo_i - 1
                        Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(StanjeZaZZR.DTable.Rows(i).Item("pcs_ar_kolicina_skladiste"))

                        'informacija o stanju artikla
                        If Kolicina = 0 Then
                            StanjeZaZZR.DTable.Rows(i).Item("pcs_info") = str_DESC_KREIRANJE_ZPC
                        ElseIf Kolicina > 0 Then
                            StanjeZaZZR.DTable.Rows(i).Item("pcs_info") = str_DESC_KREIRANJE_ZPC
                        Else
                            'za Kolicina < 0
                            StanjeZaZZR.DTable.Rows(i).Item("pcs_info") = str_DESC_NEDOZVOLJENO_KREIRANJA_ZPC
                        End If
                    Next

                End If
            End If


            '##################################################
            'potvrda korisnika

            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC = True Then
                ' When there are ZPC rows, the list form doubles as the confirmation, and any
                ' result other than OK cancels. Without them, a plain question shows the number of
                ' changed articles.
                If articlesFor_ZPC_DTable.Rows.Count <> 0 Then


                    Dim frm As New frm_Pub_LIST_RESULT(True, 9, False)
                    frm.SetData(Enum_InfoWithList.ARTIKLI_ZA_ZPC, articlesFor_ZPC_DTable, str_frmCjeniklist_ARTIKLI_LIST_FORM_ZPC_MAIN, str_frmCjeniklist_ARTIKLI_LIST_FORM_ZPC_DESCRIPTION)
                    frm.ShowDialog()
                    If frm.DialogResult <> DialogResult.OK Then Exit Sub

                Else
                    'if none of articles selected for zpc , simple ASK
                    Dim frm = New frm_Pub_MESSAGEBOX(str_frmCjeniklist_MsgBox_ZPC_ASK & " " & articlesFor_IZMJENA_CIJENE_DTable.Rows.Count & ".", Enum_MessageBox.MSG_QUESTION)
                    frm.ShowDialog()
                    If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
                End If

            Else
                ' When ZPC is disabled, the same count question is the only confirmation.
                Dim frm = New frm_Pub_MESSAGEBOX(str_frmCjeniklist_MsgBox_ZPC_ASK & " " & articlesFor_IZMJENA_CIJENE_DTable.Rows.Count & ".", Enum_MessageBox.MSG_QUESTION)
                frm.ShowDialog()
                If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            ' Refresh and DoEvents repaint the form after the closed dialogs, before the writes
            ' start.
            Me.Refresh()
            Windows.Forms.Application.DoEvents()

            '##################################################
            'UPIS - KREIRANJE ZPC ZA ARTIKLE

            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC = True Then
                If articlesFor_ZPC_DTable.Rows.Count <> 0 Then

                    ' The ZPC item gets -1 for ID, number and document ID, the current time, a
                    ' fixed description and the ZPC table as its rows. Totals are recalculated
                    ' before it is marked as posted and inserted, and the item returned by the
                    ' insert replaces the local one.
                    Dim ZPCIzmjene = New cls_sklad_ZPC_Item
                    'upis u ZPC objekt
                    ZPCIzmjene.ID = -1
                    ZPCIzmjene.Broj = -1
                    ZPCIzmjene.NadnevakVrijeme = Now
                    ZPCIzmjene.Dokument_ID = -1
                    ZPCIzmjene.Opis = str_DESC_ZPC_FROM_CJENIK


                    ZPCIzmjene.Result_DTable = articlesFor_ZPC_DTable
                    ZPCIzmjene.Result_DView = ZPCIzmjene.Result_DTable.DefaultView

                    'recalculate summary procedura :
                    ZPCIzmjene.Recalculate_ALL()
                    ZPCIzmjene.Proknjizeno = True
                    ZPCIzmjene = var_DatabaseObject.DBase_Skladiste_Insert_ZPC(ZPCIzmjene)
                End If
            End If
            '##################################################

            Dim UpisFrmBw As frm_Pub_WAIT_BW_PROGRESS
            ' The price changes for every changed article are written through the progress wait
            ' form, using the full change list. This runs after the ZPC insert, so the ZPC item is
            ' created before the prices change.
            UpisFrmBw = New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.ARTIKLI_IZMJENA_CIJENA, var_DatabaseObject, str_frmCjeniklist_DBWAIT_IZMJENA_CIJENA, articlesFor_IZMJENA_CIJENE_DTable)
            UpisFrmBw.ShowDialog()

            mod_activity_INSERT_ACTIVITY(str_ActLog_IZMJENA_CJENIKA, "")

            'zatvaramo formu nakon uspjesnog upisa
            NeedMsgBoxOnExit = False
            ' NeedMsgBoxOnExit is cleared first so the FormClosing handler neither asks nor turns
            ' OK into Cancel. The caller can tell a saved close from a cancelled one by the
            ' result.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Any exception stops the sequence at the step where it happened, and no step in this
            ' method undoes writes already done, such as the ZPC insert. The form stays open, and
            ' the error is shown and logged.
            Dim ErrorMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim msgbox As New frm_Pub_MESSAGEBOX(ErrorMsg, Enum_MessageBox.MSG_ERROR)
            msgbox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("408064224" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
