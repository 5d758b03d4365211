''' <summary>
''' Shows a DataView in an Infragistics grid so the user can pick one row from one of several kinds
''' of lists, chosen by enum_FormSelectMedData. The caller must call SetData and set
''' enum_FormSelectMedData before the form loads, because Load reads both to sort the view and the
''' grid's layout event reads the enum to choose columns. Typed characters build up a search string
''' in lbl_search. When varConfig_ADVANCED_SEARCH is on, Grid_START_SEARCH_MAIN turns that string
''' into a RowFilter on the shared Var_Current_DView; when it is off, it only moves the grid
''' selection to a matching row. Enter, the OK button or a matched barcode leads toward a chosen
''' row, and only Enter and OK copy the active row into sel_Row and set DialogResult to OK for the
''' caller to read. Every handler catches its own exceptions and logs them with a distinct numeric
''' prefix, so a failure is written to the error file and the form stays open.
''' </summary>
Public Class frm_Pub_LIST_SELECT_MEDIUM

    ' GLOBAL
    Public Var_Current_DView As DataView
    ''' <summary>
    ''' Set only when the user confirms with Enter or the OK button while a row is active, and only
    ''' then is DialogResult set to OK. A cancelled dialog leaves it at its earlier value, so
    ''' callers should check DialogResult first.
    ''' </summary>
    Public sel_Row As Infragistics.Win.UltraWinGrid.UltraGridRow

    ''' <summary>
    ''' Selects the column set, the sort column, the search columns, and whether barcode search is
    ''' offered. It is read in Load and in the grid events, not in the constructor, so it can be
    ''' assigned after New and before the form is shown.
    ''' </summary>
    Public enum_FormSelectMedData As Enum_SelectListMedium

    Sub New()

        Try
            ' There calls the Windows Form Designer required by (Me) Form
            Me.InitializeComponent()

            ' Runs before any caller can set enum_FormSelectMedData, so Display_GUI can only
            ' depend on program type. The barcode-button visibility chosen here is overridden per
            ' list kind later in Load.
            Me.Display_GUI()
            ' Clears the accumulated search string so the first typed character starts a fresh
            ' search.
            Me.lbl_search.Text = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("883000" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Pub_LIST_SELECT_MEDIUM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Shows the caption text followed by the grid's current row count.
            UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count

            Call SetGridSort() ' BITNO PRIJE SetALL

            Call SetAllStaticStrings()


            ' In advanced-search mode the view starts unfiltered even if the caller passed a
            ' DataView with a RowFilter already set. The count is refreshed afterwards because
            ' clearing the filter can change the number of rows.
            If varConfig_ADVANCED_SEARCH Then
                Var_Current_DView.RowFilter = ""
                UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count
            End If


            ' Barcode search only makes sense for the ARTIKLI list, since it looks up ar_barcode
            ' and ar_sifra. This runs after Display_GUI and so overrides the touch-mode setting
            ' that made the button visible.
            If Not enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI Then
                UltraButton_SearchBarCode.Visible = False
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("883001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Pub_LIST_SELECT_MEDIUM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Enter with no active row does nothing, which keeps sel_Row from being left as
            ' Nothing alongside an OK result. Setting DialogResult ends a ShowDialog call with
            ' that result.
            Select Case e.KeyCode
                Case Keys.Enter
                    If Not UltraGrid_Main.ActiveRow Is Nothing Then
                        sel_Row = UltraGrid_Main.ActiveRow
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                Case Keys.F2

                    ' F2 is handled only for ARTIKLI, matching the "F2" hint that
                    ' SetAllStaticStrings adds to the label for that list. For other list kinds
                    ' the key is ignored.
                    Select Case enum_FormSelectMedData

                        Case Enum_SelectListMedium.ARTIKLI

                            Call StartOption_SEARCH_BY_BARCODE()

                    End Select


                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("883002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid directly to the given view, so RowFilter and Sort changes made later by this
    ''' form act on the caller's DataView instance. Binding the grid raises its InitializeLayout
    ''' event, where columns are configured from enum_FormSelectMedData.
    ''' </summary>
    Public Sub SetData(ByVal in_DView As DataView)

        Try
            Var_Current_DView = in_DView
            UltraGrid_Main.DataSource = Var_Current_DView
        Catch ex As Exception
            mod_log_ErrorFileWrite("883003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub SetGridSort()
        Try
            ' Each list kind is sorted by its main name or label column, and that is the same
            ' column searched below. CUSTOM_OPTIONS_ACTION and any kind not listed here, such as
            ' OTVORENI_RACUNI or the KPD_TREE values, keep whatever Sort the incoming view already
            ' had.
            Select Case enum_FormSelectMedData

                Case Enum_SelectListMedium.TVRTKE
                    Var_Current_DView.Sort = "tv_ime"
                Case Enum_SelectListMedium.NARUCITELJI
                    Var_Current_DView.Sort = "na_ime"
                Case Enum_SelectListMedium.DJELATNICI
                    Var_Current_DView.Sort = "dj_name"
                Case Enum_SelectListMedium.ARTIKLI
                    Var_Current_DView.Sort = "ar_naziv"

                Case Enum_SelectListMedium.DOBAVLJACI
                    Var_Current_DView.Sort = "do_name"
                Case Enum_SelectListMedium.MJESTA_OTPREME
                    Var_Current_DView.Sort = "mo_oznaka"

                Case Enum_SelectListMedium.GRUPE_ARTIKALA
                    Var_Current_DView.Sort = "ga_name"

                Case Enum_SelectListMedium.CUSTOM_OPTIONS_ACTION

                Case Enum_SelectListMedium.TOUCH_SCREEN_GRUPE
                    Var_Current_DView.Sort = "gt_name"

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("883004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try

            Me.Text = str_frm_SelListMedium_Caption
            lbl_stat_1.Text = str_frm_SelListMedium_LblStat_1

            lab_F_options.Text = str_frm_SelListMedium_Foptions

            ' The F2 hint is prepended to the localised options text only for ARTIKLI. For
            ' example, it yields "F2 - Barkod pretraga    " followed by the usual options.
            If enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI Then
                lab_F_options.Text = "F2 - Barkod pretraga    " & lab_F_options.Text
            End If

            UltraButton_SearchBarCode.Text = str_Btn_PRETRAGA_PO_BAR_KODU

        Catch ex As Exception
            mod_log_ErrorFileWrite("883006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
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

            ' The PC program type uses keyboard operation: the grid fills the form, every touch
            ' button is hidden, and the F-key hint label is shown. Any other program type shows
            ' the on-screen buttons and hides the hint label instead.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.UltraButton_SearchBarCode.Visible = False
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.UltraButton_Keyboard.Visible = False
                Me.lab_F_options.Visible = True
            Else

                Me.UltraButton_SearchBarCode.Visible = True

                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.UltraButton_Keyboard.Visible = True
                Me.lab_F_options.Visible = False
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("883007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Marks the newly activated row as selected, so the highlight follows the active row
            ' when it moves by keyboard, by the navigation buttons or by a search helper.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("883009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Every column starts hidden and non-editable, and only the columns named below for
            ' the current list kind are revealed. Any extra columns in the DataView therefore stay
            ' out of view.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Each call passes a column key, a header string, a display format, a width, two
            ' alignments, and a final index that runs 0, 1, 2 in the order the columns are listed.
            ' A list kind with no case here shows no columns at all.
            Select Case enum_FormSelectMedData

                Case Enum_SelectListMedium.TVRTKE
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_NAZIV_TVRTKE, "", 260, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_oib", str_GridHeader_OIB, "", 160, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

                Case Enum_SelectListMedium.NARUCITELJI
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_ime", str_GridHeader_IME_OSOBE, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_NAZIV_TVRTKE, "", 150, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

                Case Enum_SelectListMedium.DJELATNICI
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_IME_DJELATNIKA, "", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_oznaka", str_GridHeader_OZNAKA, "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_status", str_GridHeader_STATUS_SHORT, "", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)

                Case Enum_SelectListMedium.ARTIKLI

                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 240, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)

                Case Enum_SelectListMedium.GRUPE_ARTIKALA
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKALA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

                Case Enum_SelectListMedium.DOBAVLJACI
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "do_name", str_GridHeader_NAZIV_DOBAVLJACA, "", 260, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "do_oib", str_GridHeader_OIB, "", 160, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

                Case Enum_SelectListMedium.MJESTA_OTPREME
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "mo_oznaka", str_GridHeader_UDALJENA_LOKACIJA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "mo_note", str_GridHeader_BILJESKA, "", 220, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

                Case Enum_SelectListMedium.CUSTOM_OPTIONS_ACTION
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Name", str_GridHeader_SPECIFICNA_OPCIJA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

                Case Enum_SelectListMedium.OTVORENI_RACUNI
                    ' These two columns carry display formats: "dd.MM.yyyy HH:mm" renders the
                    ' timestamp as day.month.year hour:minute, and "N2" renders the total with two
                    ' decimal places.
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Nadnevak_Vrijeme", str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Djelatnik_Name", str_GridHeader_DJELATNIK, "", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Total_Ukupno", str_GridHeader_UKUPNO, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)


                Case Enum_SelectListMedium.TOUCH_SCREEN_GRUPE
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gt_name", str_GridHeader_NAZIV, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)


                Case Enum_SelectListMedium.KPD_TREE_A
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "A_SIFRA", str_GridHeader_SIFRA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "A_NAZIV", str_GridHeader_NAZIV, "", 280, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                Case Enum_SelectListMedium.KPD_TREE_00
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00_SIFRA", str_GridHeader_SIFRA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00_NAZIV", str_GridHeader_NAZIV, "", 280, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                Case Enum_SelectListMedium.KPD_TREE_00x0
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x0_SIFRA", str_GridHeader_SIFRA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x0_NAZIV", str_GridHeader_NAZIV, "", 280, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                Case Enum_SelectListMedium.KPD_TREE_00x00
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00_SIFRA", str_GridHeader_SIFRA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00_NAZIV", str_GridHeader_NAZIV, "", 280, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
                Case Enum_SelectListMedium.KPD_TREE_00x00x0
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00x0_SIFRA", str_GridHeader_SIFRA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "col_00x00x0_NAZIV", str_GridHeader_NAZIV, "", 280, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

                Case Enum_SelectListMedium.POSLOVNI_PROCESI
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Oznaka", str_GridHeader_SIFRA, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Name", str_GridHeader_NAZIV, "", 300, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

                Case Enum_SelectListMedium.TIP_RACUNA
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Oznaka", str_GridHeader_SIFRA, "", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
                    mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Opis", str_GridHeader_OPIS, "", 240, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            End Select


        Catch ex As Exception
            mod_log_ErrorFileWrite("883010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try

            ' Control characters such as Backspace, Enter and Escape are skipped here. Backspace
            ' is handled in KeyUp, and Enter and Escape are handled in the form's KeyDown.
            If Not Char.IsControl(e.KeyChar) Then

                ' Each printable key extends the search and re-runs it on the whole string. For
                ' example, with "ab" already typed, pressing "c" searches for "abc".
                lbl_search.Text = lbl_search.Text & e.KeyChar.ToString()

                Call Grid_START_SEARCH_MAIN(lbl_search.Text)

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("6223334" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_ChooseList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraGrid_Main.KeyUp
        Try
            Dim int_key As Integer = e.KeyValue

            ' KeyValue 8 is Backspace. It removes the last character and re-runs the search, and
            ' it does nothing when the search string is already empty, which avoids calling
            ' Substring with a length of -1.
            Select Case int_key

                Case 8
                    If Not lbl_search.Text = "" Then
                        lbl_search.Text = lbl_search.Text.Substring(0, (lbl_search.Text.Length - 1))

                        Call Grid_START_SEARCH_MAIN(lbl_search.Text)

                    End If


            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("622004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Escapes text for use inside a DataView LIKE pattern. The wildcards *, % and the brackets are
    ''' wrapped in brackets so they match literally, and a single quote is doubled so it cannot end
    ''' the quoted string. For example, "50%" becomes "50[%]", "O'Neil" becomes "O''Neil", and "["
    ''' becomes "[[]". Nothing returns "".
    ''' </summary>
    Private Function Escape_RowFilter_Like(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            Select Case c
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

    Public Sub Grid_START_SEARCH_MAIN(ByVal search_text As String)
        Try

            ' Advanced mode filters the view to rows containing the text anywhere in the column,
            ' because the pattern puts % on both sides. The other mode leaves the view unfiltered
            ' and asks a helper to select a row by the start of the text.
            If varConfig_ADVANCED_SEARCH Then

                Dim filter_text As String = Escape_RowFilter_Like(search_text)

                Select Case enum_FormSelectMedData

                    Case Enum_SelectListMedium.TVRTKE
                        Var_Current_DView.RowFilter = "tv_ime LIKE'%" & filter_text & "%'"
                    Case Enum_SelectListMedium.NARUCITELJI
                        Var_Current_DView.RowFilter = "na_ime LIKE'%" & filter_text & "%'"
                    Case Enum_SelectListMedium.DJELATNICI
                        Var_Current_DView.RowFilter = "dj_name LIKE'%" & filter_text & "%'"
                    Case Enum_SelectListMedium.ARTIKLI
                        ' Articles match on name, code or barcode. For example, typing 12 gives
                        ' "ar_naziv LIKE'%12%'OR ar_sifra LIKE'%12%'OR ar_barcode LIKE'%12%'".
                        Var_Current_DView.RowFilter = "ar_naziv LIKE'%" & filter_text & "%'OR ar_sifra LIKE'%" & filter_text & "%'OR ar_barcode LIKE'%" & filter_text & "%'"
                    Case Enum_SelectListMedium.DOBAVLJACI
                        Var_Current_DView.RowFilter = "do_name LIKE'%" & filter_text & "%'"
                    Case Enum_SelectListMedium.MJESTA_OTPREME
                        Var_Current_DView.RowFilter = "mo_oznaka LIKE'%" & filter_text & "%'"
                    Case Enum_SelectListMedium.GRUPE_ARTIKALA
                        Var_Current_DView.RowFilter = "ga_name LIKE'%" & filter_text & "%'"

                    Case Enum_SelectListMedium.TOUCH_SCREEN_GRUPE
                        Var_Current_DView.RowFilter = "gt_name LIKE'%" & filter_text & "%'"


                End Select

                ' Refreshed for every list kind, even the ones with no filter case above. After a
                ' filter it shows how many rows are still visible.
                UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count


            Else

                ' Here the raw, unescaped search_text is passed on, since no RowFilter expression
                ' is built. The column searched for each kind is the same one SetGridSort sorts
                ' by.
                Select Case enum_FormSelectMedData

                    Case Enum_SelectListMedium.TVRTKE
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "tv_ime", search_text)

                    Case Enum_SelectListMedium.NARUCITELJI
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "na_ime", search_text)

                    Case Enum_SelectListMedium.DJELATNICI
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "dj_name", search_text)

                    Case Enum_SelectListMedium.ARTIKLI
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ar_naziv", search_text)

                    Case Enum_SelectListMedium.DOBAVLJACI
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "do_name", search_text)
                    Case Enum_SelectListMedium.MJESTA_OTPREME
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "mo_oznaka", search_text)

                    Case Enum_SelectListMedium.GRUPE_ARTIKALA
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "ga_name", search_text)

                    Case Enum_SelectListMedium.TOUCH_SCREEN_GRUPE
                        Call mod_ultra_grid_SelectRow_By_StartText(UltraGrid_Main, "gt_name", search_text)

                End Select

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("622231225" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_SEARCH_BY_BARCODE()
        Try

            ' In advanced mode any typed filter is cleared first, so the barcode lookup can find
            ' rows that the current filter would hide. The search label is emptied to match.
            If varConfig_ADVANCED_SEARCH Then
                lbl_search.Text = ""
                Var_Current_DView.RowFilter = ""

            End If
            UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & UltraGrid_Main.Rows.Count
            ' Refresh and DoEvents let the grid repaint with the cleared filter and the new count
            ' before the modal barcode dialog opens.
            Me.Refresh()
            Application.DoEvents()


            Using frm_SearchBarcode As New frm_Osnovno_ARTIKLI_BARCODE_Search

            frm_SearchBarcode.ShowDialog()

            If frm_SearchBarcode.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim currentBarCode As String = frm_SearchBarcode.CurrentBarCode
                Dim currentSifra As String = frm_SearchBarcode.CurrentSifra

                ' If both values are empty the method returns early. Leaving the Using block this
                ' way still disposes the dialog.
                If currentBarCode = "" And currentSifra = "" Then
                    Exit Sub
                End If

                Dim isSelected As Boolean = False

                ' The barcode is tried first. If it is empty or matches no row, the code falls
                ' back to the ar_sifra column using currentSifra.
                If Not currentBarCode = "" Then
                    isSelected = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_barcode", currentBarCode)
                End If

                If Not isSelected Then
                    isSelected = mod_ultra_grid_SelectRow_WithResult(UltraGrid_Main, "ar_sifra", currentSifra)
                End If

                ' The message form is shown only when neither lookup selected a row. A match only
                ' moves the grid selection and does not close this form or set sel_Row.
                If Not isSelected Then
                    Using _Form As New frm_Pub_MESSAGEBOX_TIMER(str_frmARTIKLIlist_ArticleWithBarCodeDontExists, Enum_MessageBox.MSG_ERROR)
                        _Form.ShowDialog()
                    End Using
                End If

            End If
            End Using


        Catch ex As Exception
            mod_log_ErrorFileWrite("61087833" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                sel_Row = UltraGrid_Main.ActiveRow
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("883022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("883023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        UltraButton_page_up.Click, _
        UltraButton_up.Click, _
        UltraButton_down.Click, _
        UltraButton_page_down.Click
        Try
            ' The helper receives the clicked button's Name, so renaming these four buttons
            ' changes the value the grid navigation gets.
            Dim iBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, iBtn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("883024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' The on-screen keyboard opens with empty starting text, so its result replaces the
            ' whole search string instead of adding to it the way typed keys do.
            memFrm_Touch_Keyboard_FULL.SetData("", 20, str_frm_SelListMediumEdit_KeyboardMsg)
            memFrm_Touch_Keyboard_FULL.ShowDialog()

            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then

                ' Storing the text in lbl_search keeps later typed characters and Backspace
                ' working on the string entered on the touch keyboard.
                lbl_search.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
                Call Grid_START_SEARCH_MAIN(memFrm_Touch_Keyboard_FULL.keyboard_string)


            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("883025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_SearchBarCode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraButton_SearchBarCode.Click
        Try

            ' Mirrors F2 in KeyDown. Load keeps this button visible only for ARTIKLI, and the
            ' Select Case makes a click ignored for any other list kind.
            Select Case enum_FormSelectMedData

                Case Enum_SelectListMedium.ARTIKLI

                    Call StartOption_SEARCH_BY_BARCODE()

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("6134535221" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
