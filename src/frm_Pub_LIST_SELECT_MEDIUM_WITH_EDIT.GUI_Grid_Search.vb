' Skins and lays out a list-selection form with an editable grid, keeps its bottom button bar
' sized to the panel, and runs type-to-search over the grid for the entity kind held in
' enum_FormSelectMediumEditData. Keystrokes, backspace and the touch keyboard all build a search
' buffer kept in lbl_search.Text, and each change passes the whole buffer to
' Grid_START_SEARCH_MAIN. That method either narrows Var_Current_DView with a RowFilter built
' through EscapeRowFilterLikeValue or, without advanced search, hands the text to a grid helper to
' pick a row. The same enum decides the grid columns, the button layout, the add routine and
' whether barcode search does anything. Errors in each handler are logged and not passed on.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Imports System.Xml.Serialization
Imports System.Text
Imports System.IO.Compression

Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styles the form, grid, labels and buttons from the shared skin. It then picks one of two
    ''' layouts by program type: PC mode hides every touch button and the bottom panel and shows the
    ''' F-key option labels. Any other type does the reverse.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            'SET GUI

            'FORMS
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'GRID
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            'LABELS
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_search)

            'BUTTONS
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_SearchBarCode)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_UPIS)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IZMJENA)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BRISI)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_DETALJI)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)

            ' Only the PC branch docks the grid to fill the form. The other branch leaves Dock as
            ' it was, so the grid keeps room for the bottom panel.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_SearchBarCode.Visible = False
                Me.UltraButton_UPIS.Visible = False

                Me.UltraButton_IZMJENA.Visible = False

                Me.UltraButton_BRISI.Visible = False
                Me.UltraButton_DETALJI.Visible = False

                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.UltraButton_Keyboard.Visible = False

                Me.Panel_Bottom_Buttons.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                Me.UltraButton_SearchBarCode.Visible = True
                Me.UltraButton_UPIS.Visible = True

                Me.UltraButton_IZMJENA.Visible = True

                Me.UltraButton_BRISI.Visible = True
                Me.UltraButton_DETALJI.Visible = True

                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.UltraButton_Keyboard.Visible = True

                Me.Panel_Bottom_Buttons.Visible = True


                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False


            End If

        Catch ex As Exception
            ' The fixed numeric tag plus the full exception text go to the error file. The form
            ' keeps running with whatever styling was applied before the failure.
            Call mod_log_ErrorFileWrite("61087007" & vbNewLine & ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Returns one more than the largest numeric article code (ar_sifra) across all articles.
    ''' Example: codes "7", "12" and "A5" give 13, because "A5" is skipped. An empty list, a list
    ''' with no numeric codes, or any failure while loading returns 1.
    ''' </summary>
    Public Function GetNextFreeArticlesCode_OverTopMost() As Long

        Try
            Dim i As Integer
            Dim maxVal As Long = 0L

            'GET DATA FROM DB
            Dim objDataCombo As cls_osn_ARTIKAL_List
            objDataCombo = New cls_osn_ARTIKAL_List

            ' The list object is passed to the database call, and the object it returns replaces
            ' the local one, so rows are read from what the call returns.
            objDataCombo = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(objDataCombo)


            Dim entCount As Integer = objDataCombo.Lista_DTable.Rows.Count

            If (entCount = 0) Then
                Return 1
            End If

            Dim entCodeString As String
            Dim entCodeLong As Long
            For i = 0 To entCount - 1
                ' Each row has its own Try, so a row whose conversion throws is skipped and the
                ' scan continues over the rest.
                Try
                    entCodeString = mod_convert_data_DB_To_APP_Get_TEXT(objDataCombo.Lista_DTable.Rows(i).Item("ar_sifra"))

                    If IsNumeric(entCodeString) = True Then
                        ' IsNumeric also accepts decimal text, and CLng rounds it to the nearest
                        ' whole number with halves going to even. So "12.6" counts as 13 and
                        ' "12.5" as 12.
                        entCodeLong = CLng(entCodeString)
                        ' maxVal starts at 0, so zero or negative codes never raise it and on
                        ' their own yield a result of 1.
                        If maxVal < entCodeLong Then
                            maxVal = entCodeLong
                        End If
                    End If


                Catch ex As Exception

                End Try
            Next

            Return maxVal + 1L

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4340210034" & vbNewLine & ex.ToString)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Splits the panel width evenly among the visible buttons, with var_RazmakIzmedjuBotuna
    ''' between neighbours. ARTIKLI shows seven buttons (barcode first); every other kind shows six.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try

            Select Case enum_FormSelectMediumEditData

                Case Enum_SelectListMediumEdit.ARTIKLI


                    Dim visB As Integer = 7
                    Dim panW As Integer = Panel_Bottom_Buttons.Width
                    Dim panH As Integer = Panel_Bottom_Buttons.Height

                    ' The "/" is floating division, and assigning to Integer rounds the result.
                    ' Example: panW 700, gap 10 gives (700-60)/7 = 91.43, so btW is 91.
                    Dim btW As Integer = ((panW - (visB - 1) * var_RazmakIzmedjuBotuna) / visB)

                    UltraButton_SearchBarCode.Width = btW
                    UltraButton_UPIS.Width = btW
                    UltraButton_IZMJENA.Width = btW
                    UltraButton_BRISI.Width = btW
                    UltraButton_DETALJI.Width = btW
                    UltraButton_OK.Width = btW
                    UltraButton_Cancel.Width = btW

                    ' With btW 91 and gap 10, the seven buttons start at x = 0, 101, 202, 303,
                    ' 404, 505 and 606. Each step is one button width plus one gap.
                    UltraButton_SearchBarCode.Location = New Point(0, UltraButton_SearchBarCode.Location.Y)
                    UltraButton_UPIS.Location = New Point(btW + var_RazmakIzmedjuBotuna, UltraButton_UPIS.Location.Y)

                    UltraButton_IZMJENA.Location = New Point(2 * btW + 2 * var_RazmakIzmedjuBotuna, UltraButton_IZMJENA.Location.Y)
                    UltraButton_BRISI.Location = New Point(3 * btW + 3 * var_RazmakIzmedjuBotuna, UltraButton_BRISI.Location.Y)
                    UltraButton_DETALJI.Location = New Point(4 * btW + 4 * var_RazmakIzmedjuBotuna, UltraButton_DETALJI.Location.Y)

                    UltraButton_OK.Location = New Point(5 * btW + 5 * var_RazmakIzmedjuBotuna, UltraButton_OK.Location.Y)

                    UltraButton_Cancel.Location = New Point(6 * btW + 6 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
                    ' Cancel is stretched to the panel's right edge so it absorbs the rounding
                    ' remainder. Example: 700 - 606 = 94 instead of 91.
                    UltraButton_Cancel.Width = panW - UltraButton_Cancel.Location.X

                Case Else

                    Dim visB As Integer = 6
                    Dim panW As Integer = Panel_Bottom_Buttons.Width
                    Dim panH As Integer = Panel_Bottom_Buttons.Height

                    ' Example: panW 700, gap 10 gives (700-50)/6 = 108.33, so btW is 108. UPIS
                    ' through Cancel then start at 0, 118, 236, 354, 472 and 590, and Cancel is
                    ' widened to 110.
                    Dim btW As Integer = ((panW - (visB - 1) * var_RazmakIzmedjuBotuna) / visB)

                    ' The barcode button is shrunk to zero width rather than moved, so UPIS can
                    ' take position 0. Only ARTIKLI has a barcode action.
                    UltraButton_SearchBarCode.Width = 0
                    UltraButton_UPIS.Width = btW
                    UltraButton_IZMJENA.Width = btW
                    UltraButton_BRISI.Width = btW
                    UltraButton_DETALJI.Width = btW
                    UltraButton_OK.Width = btW
                    UltraButton_Cancel.Width = btW

                    UltraButton_UPIS.Location = New Point(0, UltraButton_UPIS.Location.Y)
                    UltraButton_IZMJENA.Location = New Point(btW + var_RazmakIzmedjuBotuna, UltraButton_IZMJENA.Location.Y)
                    UltraButton_BRISI.Location = New Point(2 * btW + 2 * var_RazmakIzmedjuBotuna, UltraButton_BRISI.Location.Y)

                    UltraButton_DETALJI.Location = New Point(3 * btW + 3 * var_RazmakIzmedjuBotuna, UltraButton_DETALJI.Location.Y)


                    UltraButton_OK.Location = New Point(4 * btW + 4 * var_RazmakIzmedjuBotuna, UltraButton_OK.Location.Y)

                    UltraButton_Cancel.Location = New Point(5 * btW + 5 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
                    UltraButton_Cancel.Width = panW - UltraButton_Cancel.Location.X


            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("408064212" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the newly activated row as selected, so rows reached by keyboard, search or the
    ''' navigation buttons are highlighted. If there is no active row, the exception is caught and
    ''' logged.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try

            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("61087009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Hides all columns and blocks editing first. It then sets up only the columns listed for the
    ''' current entity kind: data column, header text, format, width, two alignments, and the
    ''' trailing 0, 1, 2 in display order.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)


            'set ON OFF custom HEADERS'
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False

            'SHOW COLUMN HEADER
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            Select Case enum_FormSelectMediumEditData

                Case Enum_SelectListMediumEdit.TVRTKE
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "tv_ime", str_GridHeader_NAZIV_TVRTKE, "", 260, HAlign.Left, HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "tv_oib", str_GridHeader_OIB, "", 160, HAlign.Right, HAlign.Right, 1)

                Case Enum_SelectListMediumEdit.DOBAVLJACI
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_name", str_GridHeader_NAZIV_DOBAVLJACA, "", 260, HAlign.Left, HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "do_oib", str_GridHeader_OIB, "", 160, HAlign.Right, HAlign.Right, 1)

                Case Enum_SelectListMediumEdit.MJESTA_OTPREME
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "mo_oznaka", str_GridHeader_UDALJENA_LOKACIJA, "", 180, HAlign.Left, HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "mo_note", str_GridHeader_BILJESKA, "", 220, HAlign.Right, HAlign.Right, 1)

                Case Enum_SelectListMediumEdit.ARTIKLI
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 230, HAlign.Left, HAlign.Left, 0)
                    ' "N2" is the .NET numeric format with two decimals and group separators, used
                    ' for the retail price column.
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_MPC_1, "N2", 90, HAlign.Right, HAlign.Right, 1)
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 100, HAlign.Right, HAlign.Right, 2)

                Case Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKALA, "", 230, HAlign.Left, HAlign.Left, 0)

                Case Enum_SelectListMediumEdit.NARUCITELJI
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "na_ime", str_GridHeader_OSOBA, "", 140, HAlign.Left, HAlign.Left, 0)
                    ' The orderer list also shows the company name column tv_ime, so data bound in
                    ' this mode must carry that column as well.
                    Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "tv_ime", str_GridHeader_TVRTKA, "", 120, HAlign.Right, HAlign.Right, 1)
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("61087010" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Adds each printable character to the search buffer and searches again on the whole buffer.
    ''' Example: typing "m" then "i" searches for "m" and then for "mi". Control characters such as
    ''' Backspace, Enter and Esc return early and are left to KeyUp.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            If Char.IsControl(e.KeyChar) = True Then
                Exit Sub
            End If


            Me.lbl_search.Text = Me.lbl_search.Text & e.KeyChar.ToString

            Call Grid_START_SEARCH_MAIN(Me.lbl_search.Text)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("6223334" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Backspace is handled here because KeyPress ignores control characters. It drops the last
    ''' buffered character and searches again; an empty buffer does nothing.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            Select Case e.KeyValue

                Case 8 'BACK SPACE
                    If Me.lbl_search.Text <> "" Then
                        Me.lbl_search.Text = Me.lbl_search.Text.Substring(0, Me.lbl_search.Text.Length - 1)
                        Call Grid_START_SEARCH_MAIN(Me.lbl_search.Text)
                    End If

            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("622004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes user text match literally inside a single-quoted DataView LIKE pattern. A quote is
    ''' doubled so it does not close the literal, and [, ], * and % are wrapped in brackets so they
    ''' are not read as wildcards. Example: "50% O'Neil" becomes "50[%] O''Neil". Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Shared Function EscapeRowFilterLikeValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Dim sb As New StringBuilder
        For Each c As Char In value
            Select Case c
                Case "'"c
                    sb.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Picks the search style from varConfig_ADVANCED_SEARCH. Advanced mode replaces the view's
    ''' RowFilter with a contains-match, so rows that do not match are hidden. Otherwise nothing is
    ''' filtered, and the text and the key column go to mod_ultra_grid_SelectRow_By_StartText.
    ''' </summary>
    Public Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)
        Try

            If varConfig_ADVANCED_SEARCH = True Then
                Select Case enum_FormSelectMediumEditData

                    Case Enum_SelectListMediumEdit.TVRTKE
                        ' Companies match on either name or OIB, and articles on either name or
                        ' code. Example: search "12" gives "tv_ime LIKE'%12%'OR tv_oib
                        ' LIKE'%12%'". An empty buffer gives '%%', which matches every non-null
                        ' value.
                        Var_Current_DView.RowFilter = "tv_ime LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'OR tv_oib LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'"

                    Case Enum_SelectListMediumEdit.DOBAVLJACI
                        Var_Current_DView.RowFilter = "do_name LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'"

                    Case Enum_SelectListMediumEdit.MJESTA_OTPREME
                        Var_Current_DView.RowFilter = "mo_oznaka LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'"

                    Case Enum_SelectListMediumEdit.ARTIKLI
                        Var_Current_DView.RowFilter = "ar_naziv LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'OR ar_sifra LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'"

                    Case Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                        Var_Current_DView.RowFilter = "ga_name LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'"

                    Case Enum_SelectListMediumEdit.NARUCITELJI
                        Var_Current_DView.RowFilter = "na_ime LIKE'%" & EscapeRowFilterLikeValue(search_text) & "%'"

                End Select

                'HEADER TEXT
                Call DisplayGridHeaderText()
            Else
                Select Case enum_FormSelectMediumEditData

                    Case Enum_SelectListMediumEdit.TVRTKE
                        Call mod_ultra_grid_SelectRow_By_StartText(Me.UltraGrid_Main, "tv_ime", search_text)

                    Case Enum_SelectListMediumEdit.DOBAVLJACI
                        Call mod_ultra_grid_SelectRow_By_StartText(Me.UltraGrid_Main, "do_name", search_text)

                    Case Enum_SelectListMediumEdit.MJESTA_OTPREME
                        Call mod_ultra_grid_SelectRow_By_StartText(Me.UltraGrid_Main, "mo_oznaka", search_text)

                    Case Enum_SelectListMediumEdit.ARTIKLI
                        Call mod_ultra_grid_SelectRow_By_StartText(Me.UltraGrid_Main, "ar_naziv", search_text)

                    Case Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                        Call mod_ultra_grid_SelectRow_By_StartText(Me.UltraGrid_Main, "ga_name", search_text)

                    Case Enum_SelectListMediumEdit.NARUCITELJI
                        Call mod_ultra_grid_SelectRow_By_StartText(Me.UltraGrid_Main, "na_ime", search_text)

                End Select
            End If


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("622231225" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' One handler serves all four navigation buttons and passes the button's Name to the grid
    ''' helper. Renaming one of these buttons in the designer changes the string the helper
    ''' receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            Dim btn_obj As Infragistics.Win.Misc.UltraButton
            btn_obj = CType(sender, Infragistics.Win.Misc.UltraButton)

            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, btn_obj.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("61087019" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            'FORM KEBOARD TITLE
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_frm_SelListMediumEdit_KeyboardMsg)

            memFrm_Touch_Keyboard_FULL.ShowDialog()

            ' Closing the keyboard without OK leaves the search buffer and the current filter as
            ' they were.
            If (memFrm_Touch_Keyboard_FULL.DialogResult <> Windows.Forms.DialogResult.OK) Then

                Exit Sub
            End If

            ' The typed string replaces the buffer instead of being appended, so the search starts
            ' fresh from the keyboard input.
            Me.lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string

            'FILTER GRID ROWS
            Call Grid_START_SEARCH_MAIN(memFrm_Touch_Keyboard_FULL.keyboard_string)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("61087020" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Barcode search runs only for articles. For other kinds the click does nothing, and in those
    ''' modes the button has zero width anyway.
    ''' </summary>
    Private Sub UltraButton_SearchBarCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraButton_SearchBarCode.Click
        Try
            Select Case enum_FormSelectMediumEditData

                Case Enum_SelectListMediumEdit.ARTIKLI
                    Call StartOption_SEARCH_BY_BARCODE()
                Case Else

            End Select


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("610873221" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Starts the add-record routine that matches the current entity kind. A kind not listed here
    ''' does nothing.
    ''' </summary>
    Private Sub UltraButton_UPIS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraButton_UPIS.Click
        Try

            Select Case enum_FormSelectMediumEditData

                Case Enum_SelectListMediumEdit.TVRTKE
                    Call StartOption_TVRTKE_UNOS()

                Case Enum_SelectListMediumEdit.DOBAVLJACI
                    Call StartOption_DOBAVLJACI_UNOS()

                Case Enum_SelectListMediumEdit.MJESTA_OTPREME
                    Call StartOption_MJESTA_OTPREME_UNOS()

                Case Enum_SelectListMediumEdit.ARTIKLI
                    Call StartOption_ARTIKLI_UNOS()

                Case Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    Call StartOption_GRUPA_ARTIKALA_UNOS()

                Case Enum_SelectListMediumEdit.NARUCITELJI
                    Call StartOption_NARUCITELJI_UNOS()
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("61087021" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
