' Maintains the list of predefined invoice notes, each a text plus an integer SortIndex, in a grid
' bound to a DataView sorted by SortIndex. The caller must pass a settings object to
' InitCurrentConfig before the user edits, because every action works through Napomene_DView and
' the grid bound to it. Insert, edit, delete and reindex actions can be started by function keys
' or by on-screen buttons, and each successful one sets IsFormDirty. On closing, a dirty list is
' copied into a fresh table, stored in the global config and serialized to the config file in the
' application directory.
Imports System.Data

Public Class Frm_PREDEF_NAPOMENE_RACUN
    ''' <summary>
    ''' Holds the object passed to InitCurrentConfig until closing, when a dirty form replaces it
    ''' with a rebuilt copy.
    ''' </summary>
    Public Var_CurrentObj As cls_settings_predef_napomene_racun
    ''' <summary>
    ''' The grid's data source, so its SortIndex sort decides the row order on screen.
    ''' GetNew_ListObj repoints this field to the new table's view, which has no Sort and is not
    ''' bound to the grid.
    ''' </summary>
    Public Napomene_DView As DataView
    ''' <summary>
    ''' Set by each completed insert, edit, delete or reindex and read only in FormClosing. Nothing
    ''' clears it, so a save happens at most once per close.
    ''' </summary>
    Dim IsFormDirty As Boolean
    ''' <summary>
    ''' These texts are applied once, by SetAllStaticStrings in the constructor. Changing them later
    ''' only shows after another call to SetAllStaticStrings.
    ''' </summary>
    Public frm_PredefNapomeneRacun_Lbl_Main As String = "LISTA PREDEFINIRANIH NAPOMENA ZA RAČUN"
    Public frm_PredefNapomeneRacun_Foption_1 As String = "F2 - Izmjena indeksa    F5 - Upis    F6 - Izmjena"
    Public frm_PredefNapomeneRacun_Foption_2 As String = "F8 - Briši    ESC - Izlaz"
    Public frm_PredefNapomeneRacun_Msg_InsertNapomena As String = "Unesite napomenu"
    Public frm_PredefNapomeneRacun_Msg_AskDelete As String = "Brisanje odabrane napomene iz liste?"
    Public frm_PredefNapomeneRacun_Msg_EditIndex As String = "Definirajte indeks prikaza za odabranu napomenu"
    Public frm_PredefNapomeneRacun_Msg_napomenaEmpty As String = "Akcija zaustavljena. Upisana napomena je prazan tekst. Pokušajte ponovno."

    ''' <summary>
    ''' Styling runs before the texts are set. Any error is only logged, so the form is still
    ''' created, possibly with defaults.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Frm_PREDEF_NAPOMENE_ARTIKAL_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Every way of closing passes through here, whether Esc, the Cancel button or the
            ' window close box. So saving depends only on the dirty flag and not on the
            ' DialogResult.
            If IsFormDirty Then
                ' This copy comes from the grid's sorted view, so its table holds the rows in
                ' SortIndex order. SaveNewConfigParams then copies this copy again.
                Var_CurrentObj = GetNew_ListObj()
                SaveNewConfigParams()
            End If
        Catch ex As Exception
            ' An error here is only logged (a failed save is shown by SaveNewConfigParams). e.Cancel
            ' is never set, so the form still closes.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Frm_PREDEF_NAPOMENE_ARTIKAL_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The keys give the same actions as the buttons. They are the only way to start them
            ' in PC mode, where Display_GUI hides the buttons.
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_IZMJENA_INDEX()
                Case Keys.F5
                    StartOption_UNOS()
                Case Keys.F6
                    StartOption_IZMJENA()
                Case Keys.F8
                    StartOption_BRISANJE()
                Case Keys.F10
                    ' F10 and F11 open shared calculator and calendar forms modally, and leave the
                    ' list unchanged.
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' Setting DialogResult on a modal form closes it, which runs FormClosing.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' The window title and the headline label show the same text.
            Me.Text = frm_PredefNapomeneRacun_Lbl_Main
            lbl_main.Text = frm_PredefNapomeneRacun_Lbl_Main
            lbl_F_options_1.Text = frm_PredefNapomeneRacun_Foption_1
            lbl_F_options_2.Text = frm_PredefNapomeneRacun_Foption_2

            ' Button captions come from shared strings, not from this form's fields.
            UltraButton_IZMJENA_INDEX.Text = str_Btn_IZMJENA_INDEX
            UltraButton_UPIS.Text = str_Btn_UNOS
            UltraButton_IZMJENA.Text = str_Btn_IZMJENA
            UltraButton_BRISI.Text = str_Btn_BRISI
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760004" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_predef_napomene_racun)
        Try
            Var_CurrentObj = inObj
            ' DefaultView is a live view of the passed table, so grid edits change that same table
            ' and not a copy.
            Napomene_DView = Var_CurrentObj.Napomene_DTable.DefaultView
            ' Ascending sort: rows with indexes 3, 1 and 2 are shown in the order 1, 2, 3.
            Napomene_DView.Sort = "SortIndex"
            UltraGrid_Main.DataSource = Napomene_DView
            ' The grid caption shows the row count, and the insert and delete actions refresh it
            ' in the same way.
            UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
        Catch ex As Exception
            ' If inObj or its table is Nothing, the error is only logged and the grid stays
            ' unbound. The edit actions then find no active row, and insert fails inside its own
            ' handler.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a detached copy by walking the current view row by row. The copy therefore follows
    ''' the view's order, and rows deleted from the table are left out, because a DefaultView shows
    ''' only current rows. It returns Nothing if anything fails.
    ''' </summary>
    Public Function GetNew_ListObj() As cls_settings_predef_napomene_racun
        Try
            'KREIRAJ POTREBNE TABLICE:
            Dim newListObj As New cls_settings_predef_napomene_racun

            newListObj.Napomene_DTable = New DataTable
            ' The column names must match those read by the grid layout and the edit actions.
            newListObj.Napomene_DTable.Columns.Add("Napomene", Type.GetType("System.String"))
            newListObj.Napomene_DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))

            'PREPISI PODATKE IZ AKTUELNOG VIEW-a:
            Dim lngCnt_Main As Integer
            For lngCnt_Main = 0 To Napomene_DView.Count - 1
                ' Each new row keeps only the note text and its index. All other row state stays
                ' behind in the old table.
                newListObj.Napomene_DTable.Rows.Add(New Object() {Napomene_DView.Item(lngCnt_Main).Item("Napomene"), Napomene_DView.Item(lngCnt_Main).Item("SortIndex")})
            Next lngCnt_Main
            Napomene_DView = newListObj.Napomene_DTable.DefaultView

            GetNew_ListObj = newListObj
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760006" & vbCrLf & ex.ToString)
            GetNew_ListObj = Nothing
        End Try
    End Function

    Public Sub SaveNewConfigParams()
        Try
            ' The global config is updated before the file is written. A failed write still leaves
            ' the new list in memory.
            varConfig_PREDEF_NAPOMENE_RACUN = GetNew_ListObj()
            modFile_SaveObject_Serialized(varConfig_PREDEF_NAPOMENE_RACUN, app_directory & "\" & str_CONFIG_FILE_NAME_Predef_Napomene_Racun)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760007" & vbCrLf & ex.ToString)
            ' The error is turned into a readable message and shown modally. The form still closes
            ' afterwards.
            Dim msg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_UPIS)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IZMJENA)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_BRISI)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_IZMJENA_INDEX)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC mode hides every touch button and shows the function-key help labels, and the
            ' grid fills the form. Other modes show the buttons and hide the labels.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_UPIS.Visible = False
                UltraButton_IZMJENA.Visible = False
                UltraButton_BRISI.Visible = False
                UltraButton_IZMJENA_INDEX.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
                UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill
            Else
                UltraButton_UPIS.Visible = True
                UltraButton_IZMJENA.Visible = True
                UltraButton_BRISI.Visible = True
                UltraButton_IZMJENA_INDEX.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760008" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_UPIS_Click(sender As Object, e As System.EventArgs) Handles UltraButton_UPIS.Click
        Try
            StartOption_UNOS()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760009" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_IZMJENA_Click(sender As Object, e As System.EventArgs) Handles UltraButton_IZMJENA.Click
        Try
            StartOption_IZMJENA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760010" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_BRISI_Click(sender As Object, e As System.EventArgs) Handles UltraButton_BRISI.Click
        Try
            StartOption_BRISANJE()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760011" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_IZMJENA_INDEX_Click(sender As Object, e As System.EventArgs) Handles UltraButton_IZMJENA_INDEX.Click
        Try
            StartOption_IZMJENA_INDEX()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760012" & vbCrLf & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Cancel_Click(sender As Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Unlike Esc, this returns OK, but the closing path and the save are the same.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760013" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four scroll buttons. It passes the clicked control's Name, so the
    ''' helper tells the buttons apart only by that name.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            Dim ControlButtonObj As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, ControlButtonObj.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Activating a row also selects it, so the current row is highlighted for the keyboard
            ' and button actions.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760015" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            'POSTAVI SVE COL INVISIBLE - A ONE KOJE SU REALNE PODATCI ONDA VISIBLE:
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Rows grow to fit wrapped note text, up to 9 lines each, so long multi-line notes
            ' stay readable.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 9
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 10
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("Napomene").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            ' SortIndex is the narrow first column (position 0), and the note text is the wide
            ' second column (position 1).
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "SortIndex", str_GridHeader_SORT, "", 30, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Napomene", str_GridHeader_NAPOMENA, "", 230, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760016" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_UNOS()
        Try
            Dim ReturnValue As String
            ' Starts from an empty text. The keyboard-cancel sentinel returns at once, before any
            ' change.
            ReturnValue = mod_Input_INSERT_TEXT("", 300, frm_PredefNapomeneRacun_Msg_InsertNapomena)
            If ReturnValue = str_SYS_KEYBOARD_CANCELED Then Exit Sub
            ' Repaints the form after the input dialog closes, before the list is changed.
            Me.Refresh()
            Application.DoEvents()

            ' An empty note is rejected with a timed message, and no row is added.
            If ReturnValue = "" Then
                Dim Msg As New frm_Pub_MESSAGEBOX_TIMER(frm_PredefNapomeneRacun_Msg_napomenaEmpty, Enum_MessageBox.MSG_ERROR)
                Msg.ShowDialog()
                Exit Sub
            End If

            ' AddNew creates a pending row, and EndEdit commits it to the table. Every new note
            ' gets SortIndex 1, so the sorted view places it with any other rows at index 1.
            Dim newRow As DataRowView = Napomene_DView.AddNew
            newRow.Item("Napomene") = ReturnValue
            newRow.Item("SortIndex") = 1
            newRow.EndEdit()
            ' The row is found again by its text, since the sort may have moved it.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "Napomene", ReturnValue)
            UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
            IsFormDirty = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760017" & vbCrLf & ex.ToString)
            Dim msg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString())
        End Try
    End Sub
    Public Sub StartOption_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim lngRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                ' The current text prefills the input, so the user edits it rather than retyping
                ' it.
                Dim StrOldValue As String = mod_convert_data_DB_To_APP_Get_TEXT(lngRow.Cells.Item("Napomene").Value)

                Dim ReturnValue As String
                ReturnValue = mod_Input_INSERT_TEXT(StrOldValue, 300, frm_PredefNapomeneRacun_Msg_InsertNapomena)
                If ReturnValue = str_SYS_KEYBOARD_CANCELED Then Exit Sub
                Me.Refresh()
                Application.DoEvents()

                ' Clearing the text is rejected, and the old note stays unchanged.
                If ReturnValue = "" Then
                    Dim Msg As New frm_Pub_MESSAGEBOX(frm_PredefNapomeneRacun_Msg_napomenaEmpty, Enum_MessageBox.MSG_ERROR)
                    Msg.ShowDialog()
                    Exit Sub
                End If

                lngRow.Cells.Item("Napomene").Value = ReturnValue
                ' UpdateData pushes the edited cell value into the bound DataRow.
                UltraGrid_Main.UpdateData()
                mod_ultra_grid_SelectRow(UltraGrid_Main, "Napomene", ReturnValue)
                ' Scrolls the edited row into view, so the change stays visible.
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(lngRow)
                IsFormDirty = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760018" & vbCrLf & ex.ToString)
            Dim msg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString())
        End Try
    End Sub
    Public Sub StartOption_BRISANJE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim FrmMsg As New frm_Pub_MESSAGEBOX(frm_PredefNapomeneRacun_Msg_AskDelete, Enum_MessageBox.MSG_QUESTION)
                FrmMsg.ShowDialog()
                ' Anything other than OK in the confirmation dialog leaves the list unchanged.
                If FrmMsg.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

                Me.Refresh()
                Application.DoEvents()

                Dim lngRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                Dim lngIndex As Integer = lngRow.Index
                ' Passing False skips the grid's own delete prompt, because the user has already
                ' confirmed.
                lngRow.Delete(False)
                ' Selects the row that now sits at the old position, which is the next row when
                ' one exists.
                mod_ultra_grid_SelectRow(UltraGrid_Main, lngIndex)
                ' The view no longer counts the deleted row, so the caption drops by one.
                UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
                IsFormDirty = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760019" & vbCrLf & ex.ToString)
            Dim msg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString())
        End Try
    End Sub

    Public Sub StartOption_IZMJENA_INDEX()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim lngRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                Dim lngOldIndex As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(lngRow.Cells.Item("SortIndex").Value)
                ' The note text is saved before the change, so the row can be found again after
                ' re-sorting moves it.
                Dim strNIZ As String = mod_convert_data_DB_To_APP_Get_TEXT(lngRow.Cells.Item("Napomene").Value)
                Dim lngNewSortIndex As Integer = 1

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                    'URADI U PC VERZIJI
                    Dim newFrm As New frm_Input_NUMBER(frm_PredefNapomeneRacun_Msg_EditIndex, lngOldIndex, Enum_InsertNumber.NR_INTEGER)
                    newFrm.ShowDialog()
                    If newFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim lngNewHiddenIndex As Integer = CInt(newFrm.newValue)
                        ' A returned -1 is stored as 1.
                        If lngNewHiddenIndex = -1 Then lngNewHiddenIndex = 1
                        lngNewSortIndex = lngNewHiddenIndex
                    Else
                        Exit Sub
                    End If
                Else
                    'URADI U TOUCH VERZIJI
                    memFrm_Touch_Keyboard_NUMBER.SetData(lngOldIndex, frm_PredefNapomeneRacun_Msg_EditIndex, False)
                    memFrm_Touch_Keyboard_NUMBER.ShowDialog()
                    If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                        Dim lngNewHiddenIndex As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                        If lngNewHiddenIndex = -1 Then lngNewHiddenIndex = 1
                        ' The touch keyboard returns a Double. CInt rounds it to an even whole
                        ' number on a tie, so 2.5 becomes 2 and 3.5 becomes 4.
                        lngNewSortIndex = CInt(lngNewHiddenIndex)
                    Else
                        Exit Sub
                    End If
                End If

                Me.Refresh()
                Application.DoEvents()

                lngRow.Cells.Item("SortIndex").Value = lngNewSortIndex
                ' After the value is committed, the sorted view re-orders the row. For example,
                ' changing index 5 to 1 moves the row up among the index-1 rows.
                UltraGrid_Main.UpdateData()

                ' Finds the row by its saved text and scrolls to it in its new place.
                mod_ultra_grid_SelectRow(UltraGrid_Main, "Napomene", strNIZ)
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(lngRow)
                IsFormDirty = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760020" & vbCrLf & ex.ToString)
            Dim msg As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString())
        End Try
    End Sub
End Class
