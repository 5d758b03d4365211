''' <summary>
''' Odabir artikla na blagajni (F3, tipkanje u naziv nove stavke, touch gumb DODAJ ARTIKAL) i na
''' ponudi. Blagajna ga drzi ucitanog u memoriji (memFrm_Artikli): SetData puni listu radnom tablicom
''' artikala, SetPressedChar zadaje prvi upisani znak pretrage prije ShowDialog, a nakon OK odabrani
''' redak je u sel_row.
''' </summary>
Public Class frm_Djelatnik_LISTA_ARTIKLI

    ' GLOBAL
    Public Var_Current_DView As DataView
    ''' <summary>
    ''' Odabrani artikal; Nothing dok se ne potvrdi odabir (ENTER ili ODABERI).
    ''' </summary>
    Public sel_row As Infragistics.Win.UltraWinGrid.UltraGridRow

    ''' <summary>
    ''' Pocetni tekst pretrage; znak "0" (F3 i gumb bez upisanog znaka) znaci praznu pretragu.
    ''' </summary>
    Private var_StartSearchText As String = ""

    ''' <summary>
    ''' The constructor only builds the controls and clears the search label; the list is empty
    ''' until SetData binds a table. Styling is applied separately through the public Display_GUI. A
    ''' failure here is logged under code 884000 and the form is still returned.
    ''' </summary>
    Sub New()
        Try
            ' There calls the Windows Form Designer required by (Me) Form
            Me.InitializeComponent()
            Me.lbl_search.Text = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("884000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Svaki prikaz pocinje iznova: brise prethodni odabir i pretragu, pa primjenjuje zadani znak.
    ''' </summary>
    Private Sub frm_Djelatnik_LISTA_ARTIKLI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' The caller reads sel_row after ShowDialog, and the same instance is shown again on
            ' later calls. Without this reset, a cancelled dialog would still carry the article
            ' chosen the time before.
            sel_row = Nothing
            lbl_search.Text = var_StartSearchText
            ' The RowFilter left by the last advanced search is dropped before the new start text
            ' is applied. The Nothing check covers a form shown before SetData has been called.
            If Var_Current_DView IsNot Nothing Then Var_Current_DView.RowFilter = ""
            ' An empty start text (SetPressedChar given "0") just highlights the first article. A
            ' real character runs the normal search, so the dialog opens already positioned or
            ' filtered on it.
            If var_StartSearchText <> "" Then
                Call Grid_START_SEARCH_MAIN(var_StartSearchText)
            Else
                mod_ultra_grid_SelectRow_First(UltraGrid_Main)
            End If
            ' The grid caption shows how many rows are visible. Under advanced search that is the
            ' filtered count, so it is read only after the search has run.
            UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count
            UltraGrid_Main.Focus()
        Catch ex As Exception
            mod_log_ErrorFileWrite("884001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Control keys are handled here and printable characters in KeyPress. Enter confirms, F2 opens
    ''' the barcode search, Escape cancels, and Backspace edits the search text.
    ''' </summary>
    Private Sub frm_Djelatnik_LISTA_ARTIKLI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    Call StartOption_ODABIR()
                Case Keys.F2
                    Call StartOption_SEARCH_BY_BARCODE()
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.Back
                    ' BACKSPACE brise zadnji znak pretrage
                    e.Handled = True
                    If lbl_search.Text <> "" Then
                        ' Backspace drops the last character and repeats the search, for example
                        ' "kav" becomes "ka". When the text is already empty nothing happens, so
                        ' the current filter and selection stay as they are.
                        lbl_search.Text = lbl_search.Text.Substring(0, lbl_search.Text.Length - 1)
                        Call Grid_START_SEARCH_MAIN(lbl_search.Text)
                    End If
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("884002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_LISTA_ARTIKLI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Try
            ' Only printable characters extend the search text, because Enter, Escape and
            ' Backspace are handled in KeyDown. Setting Handled keeps the character from also
            ' reaching the grid.
            If Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
                lbl_search.Text = lbl_search.Text & e.KeyChar.ToString()
                Call Grid_START_SEARCH_MAIN(lbl_search.Text)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("884003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lista dobiva vlastiti DataView nad tablicom artikala, pa filter pretrage ne mijenja tablicu
    ''' pozivatelja.
    ''' </summary>
    Public Sub SetData(ByVal in_DTable As DataTable)
        Try
            ' A fresh DataView is built on every call, so the filter and sort from the previous
            ' use do not carry over.
            Var_Current_DView = New DataView(in_DTable)
            ' Sorting by name matters for the non-advanced search: the row it moves to is the
            ' first name, in this order, that starts with the typed text.
            Var_Current_DView.Sort = "ar_naziv"
            UltraGrid_Main.DataSource = Var_Current_DView
        Catch ex As Exception
            mod_log_ErrorFileWrite("884004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetPressedChar(ByVal in_char As Char)
        ' The character '0' is the signal for "no character typed" (F3 and the touch button). Any
        ' other character, including a digit other than zero, becomes the start text.
        If in_char = "0"c Then
            var_StartSearchText = ""
        Else
            var_StartSearchText = in_char.ToString
        End If
    End Sub

    Public Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_search)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_SearchBarCode)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)

            ' PC blagajna: lista preko cijelog panela i F opcije; touch: gumbi.
            Dim IsTouch As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            ' Only on PC does the grid fill the whole form, since the touch buttons need room
            ' beside it.
            If IsTouch = False Then Me.UltraGrid_Main.Dock = DockStyle.Fill
            Me.UltraButton_SearchBarCode.Visible = IsTouch
            Me.UltraButton_OK.Visible = IsTouch
            Me.UltraButton_Cancel.Visible = IsTouch
            Me.UltraButton_page_up.Visible = IsTouch
            Me.UltraButton_up.Visible = IsTouch
            Me.UltraButton_down.Visible = IsTouch
            Me.UltraButton_page_down.Visible = IsTouch
            Me.UltraButton_Keyboard.Visible = IsTouch
            Me.lab_F_options.Visible = Not IsTouch
        Catch ex As Exception
            mod_log_ErrorFileWrite("884005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the active row keeps the highlight on the row that StartOption_ODABIR will
            ' return. The empty Catch silently ignores the moment when no row is active.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is first hidden and made read-only. Then only code, name, unit and
            ' retail price are shown; the last argument sets their order, from 0 to 3.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 240, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_MPC, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
        Catch ex As Exception
            mod_log_ErrorFileWrite("884006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Zamjenski znakovi *, %, [ i ] hvataju se doslovno, a navodnik se udvostrucuje.
    ''' </summary>
    Private Function Escape_RowFilter_Like(ByVal value As String) As String
        ' Nothing becomes an empty filter, which matches every row under the '%...%' pattern.
        If value Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            Select Case c
                ' Wildcard and bracket characters are wrapped in brackets so LIKE matches them
                ' literally: "50%" becomes "50[%]". A single quote is doubled so it cannot end the
                ' string literal: "O'K" becomes "O''K".
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Napredna pretraga filtrira po nazivu, sifri i bar kodu; inace se oznacava prvi artikal ciji
    ''' naziv pocinje upisanim tekstom.
    ''' </summary>
    Public Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)
        Try
            If varConfig_ADVANCED_SEARCH Then
                Dim filter_text As String = Escape_RowFilter_Like(search_text)
                ' The search is a "contains" match on name, code or barcode. For input "ab", each
                ' of the three columns is tested with LIKE '%ab%', and the three tests are joined
                ' with OR.
                Var_Current_DView.RowFilter = "ar_naziv LIKE'%" & filter_text & "%'OR ar_sifra LIKE'%" & filter_text & "%'OR ar_barcode LIKE'%" & filter_text & "%'"
                ' After filtering, the first remaining row is selected and the caption count is
                ' refreshed to the filtered total.
                mod_ultra_grid_SelectRow_First(UltraGrid_Main)
                UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count
            Else
                ' Without advanced search the list is not narrowed. The selection only moves to
                ' the first name that starts with the text.
                Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ar_naziv", search_text)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("884007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub StartOption_ODABIR()
        ' With no active row (for example an empty filter result), Enter or ODABERI does nothing
        ' and the dialog stays open.
        If Not UltraGrid_Main.ActiveRow Is Nothing Then
            sel_row = UltraGrid_Main.ActiveRow
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Public Sub StartOption_SEARCH_BY_BARCODE()
        Try
            ' The search text and any advanced filter are cleared first, so the barcode or code is
            ' looked up over the whole list. Refresh and DoEvents repaint the full list before the
            ' modal search form opens.
            lbl_search.Text = ""
            If varConfig_ADVANCED_SEARCH Then Var_Current_DView.RowFilter = ""
            UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count
            Me.Refresh()
            Application.DoEvents()

            Dim frm_SearchBarcode As New frm_Osnovno_ARTIKLI_BARCODE_Search
            frm_SearchBarcode.ShowDialog()
            If frm_SearchBarcode.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim currentBarCode As String = frm_SearchBarcode.CurrentBarCode
                Dim currentSifra As String = frm_SearchBarcode.CurrentSifra
                ' The search dialog can return OK with both values empty; that case ends quietly.
                If currentBarCode = "" And currentSifra = "" Then Exit Sub

                Dim isSelected As Boolean = False
                ' The barcode is tried first and the article code is the fallback. This covers an
                ' OK with only a code filled in, or a barcode that no row has.
                If currentBarCode <> "" Then isSelected = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_barcode", currentBarCode)
                If Not isSelected Then isSelected = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_sifra", currentSifra)
                ' A match only moves the selection and does not close the dialog; the article is
                ' still confirmed with ENTER or ODABERI. A miss shows a timed error message.
                If Not isSelected Then
                    Dim _Form As New frm_Pub_MESSAGEBOX_TIMER(str_frmARTIKLIlist_ArticleWithBarCodeDontExists, Enum_MessageBox.MSG_ERROR)
                    _Form.ShowDialog()
                End If
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("884008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Call StartOption_ODABIR()
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_SearchBarCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraButton_SearchBarCode.Click
        Call StartOption_SEARCH_BY_BARCODE()
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            ' The shared handler passes only the pressed button's Name to the navigation helper.
            ' That name is what tells page up, up, down and page down apart.
            Dim iBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, iBtn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("884009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The touch keyboard starts empty. Its result replaces the whole search text rather
            ' than being appended, and then the search runs on it.
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_frm_SelListMediumEdit_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                Call Grid_START_SEARCH_MAIN(memFrm_Touch_Keyboard_FULL.keyboard_string)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("884010" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
