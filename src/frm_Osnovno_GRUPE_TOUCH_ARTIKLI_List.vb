' Lets the user edit which articles belong to one touch-screen group, and in what order. SetData
' binds the group's DataView, sorted by gt_ar_order, to the grid. After that, adding, deleting,
' clearing and moving rows change only that in-memory view and set IsFormDirty. When the form
' closes while dirty, the group's stored links are rebuilt from the view. SetData must run before
' any option is used, because every StartOption method reads Var_CurrentObj. Function keys and
' touch buttons call the same StartOption methods, and Display_GUI shows one set or the other
' depending on the program type.
Imports System.ComponentModel

Public Class frm_Osnovno_GRUPE_TOUCH_ARTIKLI_List

    ''' <summary>
    ''' The group being edited, assigned by SetData. Its ListaArtikala_DView is both the grid's data
    ''' source and what FormClosing writes to the database.
    ''' </summary>
    Public Var_CurrentObj As cls_osn_GRUPA_TOUCH_SCREEN_Item
    ''' <summary>
    ''' Upper limit on articles in the group. The checks use Count &gt;
    ''' (Var_MaxNumberOfArticleInList - 1), so with 100 rows the check is 100 &gt; 99 and adding is
    ''' refused.
    ''' </summary>
    Public Var_MaxNumberOfArticleInList As Integer = 100

    ''' <summary>
    ''' Active articles offered in the selection dialog. The list is loaded on the first add and
    ''' then kept for this form instance, so later adds make no new database query.
    ''' </summary>
    Private Artikli_LIST As cls_osn_ARTIKAL_List
    ''' <summary>
    ''' Every edit option sets this flag, and FormClosing reads it to decide whether the database
    ''' links are rewritten.
    ''' </summary>
    Public IsFormDirty As Boolean = False


    Public Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()
            Display_GUI()

            ' Add any initialization after the InitializeComponent() call.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230000" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub frm_touch_screen_grupe_lista_artikala_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Cleared on load so that only edits made while the form is shown cause the rewrite on
            ' close.
            IsFormDirty = False
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230001" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub frm_touch_screen_grupe_lista_artikala_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F5 adds articles, F8 deletes the active row, F9 clears the list, and the plus and
            ' minus keys move the active row up or down. These match the touch buttons.
            Select Case e.KeyCode
                Case Keys.F5
                    StartOption_UNOS_ARTIKLA()
                Case Keys.F8
                    StartOption_BRISANJE_ARTIKLA()
                Case Keys.F9
                    StartOption_BRISANJE_SVIH_ARTIKALA()
                Case Keys.Oemplus
                    StartOption_PLUS()
                Case Keys.OemMinus
                    StartOption_MINUS()

                Case Keys.F10
                    ' F10 and F11 open the shared calculator and calendar as modal dialogs.
                    memFrm_Calculator.ShowDialog()
                    Exit Sub
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    ' Setting DialogResult closes the modal form, which raises FormClosing, where
                    ' pending changes are saved.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Exit Sub
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230003" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When IsFormDirty is set, the group's stored list is replaced on close: every link is
    ''' deleted, then one row is inserted per view row. An exception here is logged, shown to the
    ''' user and ends the loop, so any rows not yet inserted stay out of the database.
    ''' </summary>
    Private Sub frm_Osnovno_ts_grupe_details_artikli_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim resID As Integer
        Dim ArtID As Integer
        Dim i As Integer
        Dim OrdIndex As Integer


        Try
            ' The links are replaced as a whole rather than compared with what the database holds.
            ' A clean form skips database work entirely.
            If IsFormDirty = True Then

                ' Brisi vezu u bazi.
                var_DatabaseObject.DBase_Delete_TOUCH_SCREEN_GRUPA_ARTIKAL_ALL(Var_CurrentObj)

                ' Proslijedi u bazu sve.
                Dim MaxNrOfRows As Integer = Var_CurrentObj.ListaArtikala_DView.Count
                ' The loop walks the view in its gt_ar_order sort and renumbers from 1 through
                ' OrdIndex, which starts at 0. Order values 2, 5 and 9 are therefore stored as 1,
                ' 2 and 3, and gaps left by deletions disappear.
                For i = 0 To MaxNrOfRows - 1
                    OrdIndex += 1
                    ArtID = mod_convert_data_DB_To_APP_Get_INTEGER(Var_CurrentObj.ListaArtikala_DView(i).Item("ar_id_pk"))
                    resID = var_DatabaseObject.DBase_Insert_TOUCH_SCREEN_GRUPA_ARTIKAL(Var_CurrentObj, ArtID, OrdIndex)
                Next
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("76092343331" + vbCrLf + ex.ToString)
            ' The raw exception text is turned into a user-facing database error message before it
            ' is shown.
            Dim msg_TMP As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim SmallMSG As New frm_Pub_MESSAGEBOX(msg_TMP, Enum_MessageBox.MSG_ERROR)
            SmallMSG.ShowDialog()
        End Try
    End Sub

    Public Sub SetAllStaticStrings()

        Try
            ' Every caption comes from shared string variables. The window title and the headline
            ' label use the same text.
            Me.Text = frm_admin_TSGrupe_DetArtikli_MainLabel
            lbl_main.Text = frm_admin_TSGrupe_DetArtikli_MainLabel
            lbl_stat1.Text = str_PT_TOUCH_SCREEN_GRUPA

            btn_UnosArtikla.Text = str_Btn_UNOS_ARTIKLA
            btn_BrisanjeArtikla.Text = str_Btn_BRISANJE_ARTIKLA
            btn_BrisanjeSvihArtikala.Text = str_Btn_BRISANJE_SVIH_ARTIKALA

            lab_F_options_1.Text = frm_admin_TSGrupe_DetArtikli_Foption_1
            lab_F_options_2.Text = frm_admin_TSGrupe_DetArtikli_Foption_2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230004" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_osn_GRUPA_TOUCH_SCREEN_Item)
        Try
            ' Later edits go through Var_CurrentObj's view, so the grid and the object passed in
            ' work on the same list.
            Var_CurrentObj = InObj

            ' //////////////////////////////////////////////
            ' Order by.
            lbl_touch_screen_grupa.Text = Var_CurrentObj.Naziv
            ' Sorting by the order column ties grid position to gt_ar_order. StartOption_PLUS and
            ' StartOption_MINUS rely on this to move rows, and FormClosing relies on it to
            ' renumber them.
            Var_CurrentObj.ListaArtikala_DView.Sort = "gt_ar_order"

            ' Display grids.
            UltraGrid_Main.DataSource = Var_CurrentObj.ListaArtikala_DView
            ' The grid caption shows the row count, and each edit option recomputes it the same
            ' way.
            UltraGrid_Main.Text = frm_admin_TSGrupe_DetArtikli_GridCaption + " " + CStr(Var_CurrentObj.ListaArtikala_DView.Count)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230005" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Duplicates are detected by ar_id_pk against the rows already in the grid. A selected article
    ''' that is already present is skipped silently.
    ''' </summary>
    Public Sub AddNewArticleToList_IfNotExists(ByVal InObj As cls_osn_GRUPA_TOUCH_SCREEN_Item, ByVal inRow As DataRow)
        Dim i As Integer
        Dim IsArtikleExists As Boolean = False

        Try

            ' Check exist.
            Dim maxNrOfRows = UltraGrid_Main.Rows.Count
            ' This is a linear scan. Both sides are converted to Integer, so ID values of
            ' different database types still compare equal.
            For i = 0 To maxNrOfRows - 1
                If (mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.Rows(i).Cells("ar_id_pk").Value) = mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_id_pk"))) Then
                    IsArtikleExists = True
                    Exit For
                End If
            Next

            If IsArtikleExists = False Then
                ' The new row takes an order index one above the current maximum, so it sorts to
                ' the end of the list.
                Dim newIndex As Integer = GetNextFreeOrderIndex()

                ' AddNew creates a row on the view, and EndEdit commits it to the underlying
                ' table. Only then does it count in the view and appear in the grid.
                Dim new_row As DataRowView = Var_CurrentObj.ListaArtikala_DView.AddNew
                ' The group columns are filled from the current object so the new row has the same
                ' shape as rows loaded from the database.
                new_row("gt_id_pk") = Var_CurrentObj.ID
                new_row("gt_name") = Var_CurrentObj.Naziv
                new_row("gt_active") = Var_CurrentObj.Aktivna
                new_row("ar_id_pk") = inRow("ar_id_pk")
                new_row("ar_sifra") = inRow("ar_sifra")
                new_row("ar_naziv") = inRow("ar_naziv")
                new_row("ar_jmj") = inRow("ar_jmj")
                new_row("ar_cijena_mpc_1") = inRow("ar_cijena_mpc_1")
                new_row("gt_ar_order") = newIndex
                new_row.EndEdit()

                ' Selects the added row by its ID, which makes the latest addition the highlighted
                ' row.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "ar_id_pk", mod_convert_data_DB_To_APP_Get_INTEGER(inRow("ar_id_pk")))
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230006" + vbCrLf + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns one more than the highest gt_ar_order in the grid, or 1 when the grid is empty or an
    ''' error occurs. For example, orders 1, 2 and 7 give 8.
    ''' </summary>
    Public Function GetNextFreeOrderIndex() As Integer
        Dim i As Integer
        Dim OrdIndexMAX As Integer = 1
        Dim currOrdIndex As Integer

        Try

            ' Get max order index.
            Dim maxNrOfRows = UltraGrid_Main.Rows.Count
            For i = 0 To maxNrOfRows - 1
                currOrdIndex = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.Rows(i).Cells("gt_ar_order").Value)
                ' Because the candidate starts at 1, order values of 0 or below never raise it. A
                ' value equal to the candidate pushes it one higher: with orders 1 and 1 the
                ' result is 2.
                If OrdIndexMAX <= currOrdIndex Then
                    OrdIndexMAX = currOrdIndex + 1
                End If
            Next

            Return OrdIndexMAX
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("45457764554" + vbCrLf + ex.ToString)
        End Try
        Return 1
    End Function

    Private Sub Display_GUI()
        Try

            ' Main
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_touch_screen_grupa)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_UnosArtikla)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_BrisanjeArtikla)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_BrisanjeSvihArtikala)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_pos_plus)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(btn_pos_minus)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' In PC mode the grid fills the form, the touch buttons are hidden and the
            ' function-key legends are shown. In any other mode it is the reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraGrid_Main.Dock = DockStyle.Fill

                btn_UnosArtikla.Visible = False
                btn_BrisanjeArtikla.Visible = False
                btn_BrisanjeSvihArtikala.Visible = False

                btn_pos_plus.Visible = False
                btn_pos_minus.Visible = False

                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                ' Fs Keys.
                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                btn_UnosArtikla.Visible = True
                btn_BrisanjeArtikla.Visible = True
                btn_BrisanjeSvihArtikala.Visible = True

                btn_pos_plus.Visible = True
                btn_pos_minus.Visible = True

                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                ' Fs Keys.
                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230007" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub btn_UnosArtikla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UnosArtikla.Click
        Try
            StartOption_UNOS_ARTIKLA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230009" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub btn_BrisanjeArtikla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BrisanjeArtikla.Click
        Try
            StartOption_BRISANJE_ARTIKLA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230010" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub btn_BrisanjeSvihArtikala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BrisanjeSvihArtikala.Click
        Try

            StartOption_BRISANJE_SVIH_ARTIKALA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230011" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub btn_pos_plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pos_plus.Click
        Try
            StartOption_PLUS()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609235812" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub btn_pos_minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pos_minus.Click
        Try
            StartOption_MINUS()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609235612" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230012" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            ' Only the pressed button's Name is passed on, so the navigation helper tells apart
            ' up, down, page up and page down by that name.
            Dim _TMP_btn_UltraButton As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, _TMP_btn_UltraButton.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3433433" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            With UltraGrid_Main
                ' Selecting the active row keeps the highlight on the row that delete and move act
                ' upon.
                .ActiveRow.Selected = True
            End With
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230017" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Every column is hidden and made read-only first. Only the four columns set up below
            ' are then shown.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 220, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            ' The price column is formatted with two decimal places.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_MPC, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230018" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_UNOS_ARTIKLA()
        Dim i As Integer
        Dim ArtID As Integer
        Dim _TMP_SDIALOG As frm_Pub_LIST_SELECT_MULTISELECT
        Dim _TMP_MSGBOX As frm_Pub_MESSAGEBOX_TIMER
        Dim _TMP_SEL_DTABLE As DataTable

        Try

            ' Provjera maksimalnog broja artikala u grupi.
            If Var_CurrentObj.ListaArtikala_DView.Count > (Var_MaxNumberOfArticleInList - 1) Then
                Dim msg_TMP As String = frm_admin_TSGrupe_DetArtikli_Msg_MaxNr_StopAdd
                Dim SmallMSG As New frm_Pub_MESSAGEBOX(msg_TMP, Enum_MessageBox.MSG_ERROR)
                SmallMSG.ShowDialog()
                Exit Sub
            End If

            ' Ako ne postoji create lista sviih.
            If (Artikli_LIST Is Nothing) Then
                Artikli_LIST = New cls_osn_ARTIKAL_List
                Artikli_LIST.Query_ar_is_active = 1
                ' The database call returns the filled list object, which replaces the request
                ' object.
                Artikli_LIST = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(Artikli_LIST)
                Artikli_LIST.Lista_DTable.Columns.Add("IsSelected", Type.GetType("System.String"))
                Artikli_LIST.Lista_DView = Artikli_LIST.Lista_DTable.DefaultView
            End If

            ' Display Select form.
            _TMP_SDIALOG = New frm_Pub_LIST_SELECT_MULTISELECT(Enum_MultiSelectList.ARTIKLI)
            _TMP_SDIALOG.SetData(Artikli_LIST.Lista_DView)
            _TMP_SDIALOG.ShowDialog()

            ' Prepare START new object and put record into database.
            If _TMP_SDIALOG.DialogResult = Windows.Forms.DialogResult.OK Then
                ' sel_DTable holds the rows picked in the dialog. Their ar_id_pk and display
                ' columns are copied into the group.
                _TMP_SEL_DTABLE = _TMP_SDIALOG.sel_DTable

                ' Nema selektovanih stavki.
                If _TMP_SEL_DTABLE.Rows.Count = 0 Then
                    Dim msg_TMP As String = frm_admin_TSGrupe_DetArtikli_Msg_NoSelected
                    _TMP_MSGBOX = New frm_Pub_MESSAGEBOX_TIMER(msg_TMP, Enum_MessageBox.MSG_ERROR)
                    _TMP_MSGBOX.ShowDialog()
                    Exit Sub
                End If

                ' Mogu se dogoditi dva rezultata. 
                ' 1. sve stavke su dovaljane i 2 neke ili sve su vec dodane u ovu grupu.

                Dim MaxNumberOfRows = _TMP_SEL_DTABLE.Rows.Count
                ' The cap is rechecked for every selected row, since each add grows the view. With
                ' 98 rows and 5 selected, two are added and then the message stops the loop.
                For i = 0 To MaxNumberOfRows - 1
                    ' A failure on one row is swallowed, and the loop continues with the next
                    ' selected row.
                    Try
                        ' Pravilo dodavanja artikla.
                        If Var_CurrentObj.ListaArtikala_DView.Count > (Var_MaxNumberOfArticleInList - 1) Then
                            Dim msg_TMP As String = frm_admin_TSGrupe_DetArtikli_Msg_MaxNrReached
                            Dim SmallMSG As New frm_Pub_MESSAGEBOX(msg_TMP, Enum_MessageBox.MSG_ERROR)
                            SmallMSG.ShowDialog()
                            Exit For
                        End If

                        ArtID = mod_convert_data_DB_To_APP_Get_INTEGER(_TMP_SEL_DTABLE.Rows(i).Item("ar_id_pk"))
                        AddNewArticleToList_IfNotExists(Var_CurrentObj, _TMP_SEL_DTABLE.Rows(i))
                        ' The flag is set even when the article was a duplicate and nothing was
                        ' added.
                        IsFormDirty = True
                        UltraGrid_Main.Text = frm_admin_TSGrupe_DetArtikli_GridCaption + " " + CStr(Var_CurrentObj.ListaArtikala_DView.Count)
                    Catch ex As Exception
                    End Try
                Next
            End If

            ' The flag is set even when the dialog was cancelled, so closing will still rewrite
            ' the links.
            IsFormDirty = True
        Catch ex As Exception
            Dim msg_TMP As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim SmallMSG As New frm_Pub_MESSAGEBOX(msg_TMP, Enum_MessageBox.MSG_ERROR)
            SmallMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230021" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_BRISANJE_ARTIKLA()
        Dim i As Integer
        Dim DiCu As Integer

        Try
            ' Without an active row, nothing happens and no prompt is shown.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim helpRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                Dim ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(helpRow.Cells("ar_id_pk").Value)

                ' Prompt Yes no.
                Dim tmp_msgBox = New frm_Pub_MESSAGEBOX(frm_admin_TSGrupe_DetArtikli_Msg_AskDelete, Enum_MessageBox.MSG_QUESTION)
                tmp_msgBox.ShowDialog()

                If tmp_msgBox.DialogResult = Windows.Forms.DialogResult.OK Then

                    ' Brisanje po rednom broju.
                    DiCu = helpRow.Index
                    ' Passing False deletes the row without the grid's own confirmation, since the
                    ' form has already asked the user.
                    helpRow.Delete(False)
                    mod_ultra_grid_SelectRow(UltraGrid_Main, DiCu)

                    IsFormDirty = True
                    UltraGrid_Main.Text = frm_admin_TSGrupe_DetArtikli_GridCaption + " " + CStr(Var_CurrentObj.ListaArtikala_DView.Count)
                End If
            End If

        Catch ex As Exception
            Dim msg_TMP As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim SmallMSG As New frm_Pub_MESSAGEBOX(msg_TMP, Enum_MessageBox.MSG_ERROR)
            SmallMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230022" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_BRISANJE_SVIH_ARTIKALA()
        Dim tmp_msgBox As frm_Pub_MESSAGEBOX

        Try

            ' An empty grid returns at once without showing the confirmation.
            If UltraGrid_Main.Rows.Count = 0 Then Exit Sub

            tmp_msgBox = New frm_Pub_MESSAGEBOX(frm_admin_TSGrupe_DetArtikli_Msg_AskDeleteAll, Enum_MessageBox.MSG_QUESTION)
            tmp_msgBox.ShowDialog()

            If tmp_msgBox.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Clearing the table's rows empties the view. SetData then rebinds the grid,
                ' reapplies the sort and refreshes the labels.
                Var_CurrentObj.ListaArtikala_DTable.Rows.Clear()
                Var_CurrentObj.ListaArtikala_DView = Var_CurrentObj.ListaArtikala_DTable.DefaultView

                SetData(Var_CurrentObj)

                IsFormDirty = True
                UltraGrid_Main.Text = frm_admin_TSGrupe_DetArtikli_GridCaption + " " + CStr(Var_CurrentObj.ListaArtikala_DView.Count)
            End If
        Catch ex As Exception
            Dim msg_TMP As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim SmallMSG As New frm_Pub_MESSAGEBOX(msg_TMP, Enum_MessageBox.MSG_ERROR)
            SmallMSG.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7609230023" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PLUS()
        Dim helpRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ActRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim TMP_CurrIND As Integer
        Dim TMP_NextIND As Integer

        Try

            ' With no active row, there is nothing to move.
            If UltraGrid_Main.ActiveRow Is Nothing Then
                Exit Sub
            End If

            ' Provjera dali postoji predhodnik aktivnog reda.
            If UltraGrid_Main.ActiveRow.HasPrevSibling = True Then

                ' Get active row and previous row from active.
                ActRow = UltraGrid_Main.ActiveRow
                helpRow = ActRow.GetSibling(Infragistics.Win.UltraWinGrid.SiblingRow.Previous)

                TMP_CurrIND = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("gt_ar_order").Value)
                TMP_NextIND = mod_convert_data_DB_To_APP_Get_INTEGER(helpRow.Cells("gt_ar_order").Value)

                ActRow.Cells("gt_ar_order").Value = TMP_NextIND
                helpRow.Cells("gt_ar_order").Value = TMP_CurrIND

                ' UpdateData pushes the edited cell values into the data source so the sorted view
                ' repositions the rows. The scroll call then keeps the moved row visible.
                UltraGrid_Main.UpdateData()
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)

                IsFormDirty = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43006500" + vbCrLf + ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_MINUS()
        Dim helpRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ActRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim TMP_CurrIND As Integer
        Dim TMP_NextIND As Integer

        Try


            If UltraGrid_Main.ActiveRow Is Nothing Then
                Exit Sub
            End If


            ' Provjera dali postoji sljedbenik aktivnog reda.
            If UltraGrid_Main.ActiveRow.HasNextSibling = True Then
                ActRow = UltraGrid_Main.ActiveRow
                helpRow = ActRow.GetSibling(Infragistics.Win.UltraWinGrid.SiblingRow.Next)


                TMP_CurrIND = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("gt_ar_order").Value)
                TMP_NextIND = mod_convert_data_DB_To_APP_Get_INTEGER(helpRow.Cells("gt_ar_order").Value)

                ActRow.Cells("gt_ar_order").Value = TMP_NextIND
                helpRow.Cells("gt_ar_order").Value = TMP_CurrIND

                UltraGrid_Main.UpdateData()
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)

                IsFormDirty = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("43006501" + vbCrLf + ex.ToString)
        End Try
    End Sub
End Class
