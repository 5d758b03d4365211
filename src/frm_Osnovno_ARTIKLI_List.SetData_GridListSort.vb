' Shows a list of articles in an Infragistics grid, with localized labels, a detail panel and a
' barcode control whose symbology comes from configuration. SetData is the entry point: it stores
' the incoming list object in Var_CurrentList_Obj, binds the grid to that object's DataView and
' then applies the sort, the display mode, the filter caption and the search text. The sort and
' filter helpers read and write that same list object, so SetData must run before them. Function
' keys on the form dispatch to StartOption_ handlers, and RedisplayGridForeColor recolours rows
' after anything that may reorder or refill the grid.
Option Explicit On
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as an empty article instance, so code that reads the current selection before any row
    ''' is chosen gets an object and not Nothing.
    ''' </summary>
    Private CurSelArticle As New cls_osn_ARTIKAL_Item
    Public var_PNG_path As String = "C:\"
    Public var_JPG_path As String = "C:\"

    ''' <summary>
    ''' Defaults to the first view index until a display option changes it.
    ''' </summary>
    Private enum_RacuniListView As Enum_Racuni_View_Index = Enum_Racuni_View_Index.VIEW_1
    ''' <summary>
    ''' InitializeComponent must run first because every later step sets properties on
    ''' designer-created controls. Any exception is logged and swallowed, so the form can still open
    ''' with only part of its setup done.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Call Display_GUI()
            Call SetAllStaticStrings()
            ' Maps config 1, 2 and 3 to EAN-13, Code 39 and Code 128B. Any other value leaves the
            ' symbology set in the designer unchanged.
            Select Case varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_BARCODE_TYPE
                Case 1  ' EAN_13
                    Barcode_Artikal.Symbology = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeSymbology.EAN_13
                    'Code39
                Case 2
                    Barcode_Artikal.Symbology = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeSymbology.Code39
                    'Code128B
                Case 3
                    Barcode_Artikal.Symbology = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeSymbology.Code128B
            End Select
            ' Inicijal...
            Call ResetCurrentSelectedArticle()
            ' Cleared here because SetData later fills it with the list object's saved search
            ' text.
            Me.lbl_search.Text = ""
            ' TOOL BAR
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                ' A fixed single border keeps the title bar and its buttons, while None removes
                ' all window chrome.
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            End If
            ' ADVANCED SEARCH
            If Not varConfig_ADVANCED_SEARCH Then Me.Panel_Pretraga.Visible = False
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210000" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub frm_Osnovno_ListBig_Artikli_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try

            ' Runs on Load, after the constructor and usually after SetData, so the detail panel
            ' shows the selection state current at display time.
            Call RedisplayCurrentSelectedArticles()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_ListBig_Artikli_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' The outer Select lets through only function keys, Escape and Return. Within it, F3
            ' and F4 reach Case Else and do nothing.
            Select Case (e.KeyCode)
                Case Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, Keys.F12, Keys.Escape, Keys.Return

                    Select Case e.KeyCode
                        Case Keys.F1
                            Call StartOption_PRIKAZ()

                        Case Keys.F2
                            ' REDOSLIJED
                            Call StartOption_LISTA_ARTIKALA_REDOSLJED()

                        Case Keys.F5
                            ' INSERT NEW ARTICLE
                            Call StartOption_LISTA_ARTIKALA_UPIS_ARTIKLA()

                        Case Keys.F6
                            ' IZMJENA PODATAKA
                            Call StartOption_LISTA_ARTIKALA_IZMJENA_PODATAKA()

                        Case Keys.F7
                            ' PRINT
                            Call StartOption_PRINT()

                        Case Keys.F8
                            ' BRIŠI
                            Call StartOption_LISTA_ARTIKALA_BRISI()

                        Case Keys.F9
                            ' SEARCH BY BARCODE
                            Call StartOption_SEARCH_BY_BARCODE()

                        Case Keys.F12
                            ' FILTER
                            Call StartOption_FILTER()

                        Case Keys.Return
                            ' PREGLED PODATAKA
                            Call StartOption_LISTA_ARTIKALA_PREGLED_PODATAKA()
                        Case Keys.Escape
                            ' Setting DialogResult on a form opened with ShowDialog closes it, and
                            ' OK is returned to the caller.
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                        Case Keys.F10
                            ' Both helper forms are shown modally, so the list waits until they
                            ' are closed.
                            Call memFrm_Calculator.ShowDialog()
                        Case Keys.F11
                            Call memFrm_Calendar.ShowDialog()

                        Case Else

                    End Select
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_ListBig_Artikli_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then
                Exit Sub
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Binding happens before sorting so that Apply_GridListSort changes the Sort of the view the
    ''' grid already displays. The row count and colours are taken last, after the search has run.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_osn_ARTIKAL_List)
        Try
            ' Setting up the list object
            Var_CurrentList_Obj = InObj
            Me.UltraGrid_Main.DataSource = Var_CurrentList_Obj.Lista_DView
            ' SETTINGS SORT
            Call Apply_GridListSort()
            Call Apply_Prikaz()

            ' FILTER 
            Select Case Var_CurrentList_Obj.Filter_Main_Index
                Case 0 ' SVI_ARTIKLI
                    Var_CurrentList_Obj.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_SVI_ARTIKLI
                Case 1 'AKTIVNI ARTIKLI
                    Var_CurrentList_Obj.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_AKTIVNI_ARTIKLI
                Case 2 'Neaktivni artikli
                    Var_CurrentList_Obj.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_NEAKTIVNI_ARTIKLI
                Case Else ' SVI_ARTIKLI
                    Var_CurrentList_Obj.Filter_Main_Description = str_frmARTIKLIlist_FilterOption_SVI_ARTIKLI
            End Select

            Me.lbl_search.Text = Var_CurrentList_Obj.Filter_Search_Text
            ' The saved search text is applied again on every SetData, so reopening the list keeps
            ' the previous search.
            Call Grid_START_SEARCH_MAIN(Var_CurrentList_Obj.Filter_Search_Text)
            Me.lbl_filter.Text = str_PT_FILTER & " " & Var_CurrentList_Obj.Filter_Main_Description
            ' The caption is built as the grid title text, a space and the row count, for example
            ' "<title> 42". It is read after the search call, so it reflects whatever that call
            ' leaves in the grid.
            Me.UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & CStr(Me.UltraGrid_Main.Rows.Count)
            Call RedisplayGridForeColor()
        Catch ex As Exception
            ' The user sees a message derived from the exception text, and the full exception is
            ' also written to the error log.
            Dim message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim f As New frm_Pub_MESSAGEBOX(message, Enum_MessageBox.MSG_ERROR)
            Call f.ShowDialog()
            Call mod_log_ErrorFileWrite("4340210004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "STATIC STRINGS"
    ''' <summary>
    ''' Called once from the constructor after Display_GUI, so every label and button caption comes
    ''' from the shared string variables and not from the designer.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frmARTIKLIlist_MainString_LISTA_ARTIKALA
            Me.lbl_main.Text = str_frmARTIKLIlist_MainString_LISTA_ARTIKALA
            Me.lbl_search_static.Text = str_frmARTIKLIlist_Search
            Me.GroupBox_DetaljiArtikla.Text = str_frmARTIKLIlist_GboxDetalji
            Me.lbl_stat1.Text = str_PT_SIFRA
            Me.lbl_stat2.Text = str_PT_JMJ
            Me.lbl_stat3.Text = str_PT_NAZIV_ARTIKLA
            Me.lbl_stat4.Text = str_PT_CIJENA_VPC
            Me.lbl_stat7.Text = str_PT_PDV
            Me.lbl_stat10.Text = str_PT_GRUPA
            Me.lbl_stat14.Text = str_PT_BARKOD
            Me.lbl_stat15.Text = str_PT_ARTIKAL_AKTIVAN
            Me.lbl_stat16.Text = str_PT_OPIS_ARTIKLA
            Me.lbl_stat18.Text = str_PT_INDEX_BOJE
            Me.lbl_stat19.Text = str_PT_INDEX_VELICINE
            Me.lbl_stat21.Text = str_PT_CIJENA_MPC
            Me.lbl_stat22.Text = str_PT_MPC_2
            Me.lbl_stat23.Text = str_PT_MPC_3
            Me.lbl_stat26.Text = str_PT_P_NAKNADA
            Me.lbl_stat28.Text = str_PT_KATEGORIJA
            Me.lbl_stat29.Text = str_PT_MIN_KOLICINA
            ' BUTTONS
            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            Me.UltraButton_Upis.Text = str_Btn_UNOS
            Me.UltraButton_Filter.Text = str_Btn_FILTER
            Me.UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            Me.UltraButton_Izmjena.Text = str_Btn_IZMJENA
            Me.UltraButton_SearchBarCode.Text = str_Btn_BARKOD_PRETRAGA
            Me.UltraButton_Brisi.Text = str_Btn_BRISI
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            Me.UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ
            Me.lab_F_options_1.Text = str_frmARTIKLIlist_Foption1_LISTA_ARTIKALA
            Me.lab_F_options_2.Text = str_frmARTIKLIlist_Foption2_LISTA_ARTIKALA
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210005" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region " GRID BEHAVIOR "

    ''' <summary>
    ''' Sort index 1 orders by ar_sifra, 2 by ar_naziv, 3 by ar_cijena_mpc_1 and 5 by ar_grupa_fk.
    ''' Any other index leaves the view's Sort, the stored description and the label as they were.
    ''' The description is saved on the list object so it is carried along with the list, not just
    ''' shown in lbl_sortBy.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try
            Select Case Var_CurrentList_Obj.SortBy_Index
                Case 1
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_sifra"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_SIFRA
                Case 2
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_naziv"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV
                Case 3
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_cijena_mpc_1"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_CIJENA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_CIJENA
                Case 5
                    Var_CurrentList_Obj.Lista_DView.Sort = "ar_grupa_fk"
                    Var_CurrentList_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA
                    Me.lbl_sortBy.Text = str_REDOSLIJED & " " & str_SortBy_GRUPA
            End Select
            ' Row colours are applied again after the view has been reordered so that each row
            ' keeps the colour matching its own active flag and colour index.
            Call RedisplayGridForeColor()
        Catch ex As Exception
            Dim message As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim f As New frm_Pub_MESSAGEBOX(message, Enum_MessageBox.MSG_ERROR)
            Call f.ShowDialog()
            Call mod_log_ErrorFileWrite("4340210006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Indices 0, 1 and 2 in this table must stay in step with the Select Case on Filter_Main_Index
    ''' in SetData.
    ''' </summary>
    Private Function CreateFilter_DTable() As DataTable
        Dim DTable As New DataTable

        DTable.Columns.Add("FilterIndex", Type.GetType("System.Int32"))
        DTable.Columns.Add("FilterName", Type.GetType("System.String"))

        DTable.Rows.Add(0, str_frmARTIKLIlist_FilterOption_SVI_ARTIKLI)
        DTable.Rows.Add(1, str_frmARTIKLIlist_FilterOption_AKTIVNI_ARTIKLI)
        DTable.Rows.Add(2, str_frmARTIKLIlist_FilterOption_NEAKTIVNI_ARTIKLI)

        Return DTable
    End Function

    ''' <summary>
    ''' Each grid row is coloured in two steps: the whole row gets the error fore colour when
    ''' ar_is_active converts to False, and then the ar_color_index cell alone takes the colour that
    ''' index maps to. Exceptions are logged and do not stop the caller.
    ''' </summary>
    Public Sub RedisplayGridForeColor()
        Try
            Dim tmpColor_Index As Integer
            Dim tmpColor As System.Drawing.Color
            For Each row As UltraGridRow In Me.UltraGrid_Main.Rows
                If mod_convert_data_DB_To_APP_Get_BOOLEAN(row.Cells("ar_is_active").Value) = False Then
                    row.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_Error_ForeColor
                Else
                    row.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                End If
                ' The database value is converted to an integer before lookup; for example, a
                ' stored 3 is passed as 3 to mod_color_Get_COLOR_By_Index.
                tmpColor_Index = CType(mod_convert_data_DB_To_APP_Get_INTEGER(row.Cells("ar_color_index").Value), Int32)
                tmpColor = mod_color_Get_COLOR_By_Index(tmpColor_Index)
                ' An empty Color means the index has no mapped colour. Resetting the cell lets it
                ' use the row's fore colour instead of keeping a stale colour from an earlier
                ' pass.
                If Not (tmpColor.IsEmpty) Then
                    row.Cells("ar_color_index").Appearance.ForeColor = tmpColor
                Else
                    row.Cells("ar_color_index").Appearance.ResetForeColor()
                End If
            Next
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("44950076705" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sort indices 1, 2, 3 and 5 here must match the cases in Apply_GridListSort, because an index
    ''' missing from one of them changes nothing there.
    ''' </summary>
    Public Function CreateSortByList() As DataTable
        Dim SortByTable As New DataTable

        SortByTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        SortByTable.Columns.Add("SortByName", Type.GetType("System.String"))

        SortByTable.Rows.Add(1, str_SortBy_SIFRA)
        SortByTable.Rows.Add(2, str_SortBy_NAZIV)
        SortByTable.Rows.Add(3, str_SortBy_CIJENA)
        SortByTable.Rows.Add(5, str_SortBy_GRUPA)

        Return SortByTable
    End Function

#End Region

End Class
