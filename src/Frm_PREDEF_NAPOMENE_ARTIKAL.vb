' Provides a dialog for editing a list of rows with a text column "Napomene" and an integer column
' "SortIndex", shown in an Infragistics grid through a DataView sorted by SortIndex. A caller
' passes the settings object to InitCurrentConfig before showing the form. F keys or touch buttons
' then route to the StartOption_* methods, which change rows through the view or the grid and set
' IsFormDirty. When the form closes with changes, the view's rows are copied into a new settings
' object, assigned to the global varConfig_PREDEF_NAPOMENE_ARTIKLI, and serialized to a file in
' app_directory. Display_GUI chooses between the key hint labels and the on-screen buttons
' according to the licensed program type.
Imports System.ComponentModel

Public Class Frm_PREDEF_NAPOMENE_ARTIKAL

    'vars
    Public Var_CurrentObj As cls_settings_predef_napomene_artikal
    ''' <summary>
    ''' The view that every edit method reads and writes. InitCurrentConfig takes it from the passed
    ''' table's DefaultView, so edits land in that table itself. GetNew_ListObj later repoints it at
    ''' the copied table.
    ''' </summary>
    Public Napomene_DView As DataView
    ''' <summary>
    ''' Set to True only after an edit completes, and read only in FormClosing. Cancelled or
    ''' rejected input leaves it unchanged, so closing without edits writes no file.
    ''' </summary>
    Private IsFormDirty As Boolean

    'strings
    Public frm_PredefNapomeneArtikal_Lbl_Main As String = "LISTA PREDEFINIRANIH NAPOMENA ZA ARTIKAL"
    ''' <summary>
    ''' These key hints are shown only in PC mode, where Display_GUI hides the on-screen buttons.
    ''' </summary>
    Public frm_PredefNapomeneArtikal_Foption_1 As String = "F2 - Izmjena indeksa    F5 - Upis    F6 - Izmjena"
    Public frm_PredefNapomeneArtikal_Foption_2 As String = "F8 - Briši    ESC - Izlaz"
    Public frm_PredefNapomeneArtikal_Msg_InsertNapomena As String = "Unesite napomenu"
    Public frm_PredefNapomeneArtikal_Msg_AskDelete As String = "Brisanje odabrane napomene iz liste?"
    Public frm_PredefNapomeneArtikal_Msg_EditIndex As String = "Definirajte indeks prikaza za odabranu napomenu"
    Public frm_PredefNapomeneArtikal_Msg_napomenaEmpty As String = "Akcija zaustavljena. Upisana napomena je prazan tekst. Pokušajte ponovno."

    ''' <summary>
    ''' Styling and texts are applied here, but no data is bound yet. The grid stays empty until
    ''' InitCurrentConfig is called.
    ''' </summary>
    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            ' This runs once, at construction. If a caller changes the public string fields
            ' afterwards, it must call SetAllStaticStrings again for the new texts to appear.
            SetAllStaticStrings()

        Catch ex As Exception
            ' Each method logs under its own numeric code, so a log entry can be traced back to
            ' the method that wrote it.
            Call mod_log_ErrorFileWrite("46599760000" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub Frm_PREDEF_NAPOMENE_ARTIKAL_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' Saving happens on any close, including Escape, which sets DialogResult Cancel, as
            ' long as an edit was made.
            If IsFormDirty Then
                ' GetNew_ListObj copies the view and repoints Napomene_DView at the copy.
                ' SaveNewConfigParams then calls it again, copying from that copy, so the global
                ' config receives a second, identical copy of the rows.
                Var_CurrentObj = GetNew_ListObj()
                SaveNewConfigParams()
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760002" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub Frm_PREDEF_NAPOMENE_ARTIKAL_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            ' F2, F5, F6 and F8 mirror the four touch-mode buttons. F10 and F11 open shared
            ' calculator and calendar dialogs and leave the list untouched.
            Select Case e.KeyCode

                Case Keys.F2
                    Call StartOption_IZMJENA_INDEX()

                Case Keys.F5
                    Call StartOption_UNOS()

                Case Keys.F6
                    Call StartOption_IZMJENA()

                Case Keys.F8
                    Call StartOption_BRISANJE()

                Case Keys.F10
                    Call memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    Call memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    ' Setting DialogResult on a modal form closes it, which raises FormClosing and
                    ' the save check.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760003" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub SetAllStaticStrings()

        Try
            Me.Text = frm_PredefNapomeneArtikal_Lbl_Main

            Me.lbl_main.Text = frm_PredefNapomeneArtikal_Lbl_Main
            Me.lbl_F_options_1.Text = frm_PredefNapomeneArtikal_Foption_1
            Me.lbl_F_options_2.Text = frm_PredefNapomeneArtikal_Foption_2
            Me.UltraButton_IZMJENA_INDEX.Text = str_Btn_IZMJENA_INDEX
            Me.UltraButton_UPIS.Text = str_Btn_UNOS
            Me.UltraButton_IZMJENA.Text = str_Btn_IZMJENA
            Me.UltraButton_BRISI.Text = str_Btn_BRISI

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760004" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_predef_napomene_artikal)

        Try
            ' The object is kept by reference rather than copied, so grid edits change inObj's
            ' table directly until closing replaces Var_CurrentObj.
            Me.Var_CurrentObj = inObj

            Napomene_DView = Var_CurrentObj.Napomene_DTable.DefaultView
            ' With this sort in place, changing a row's SortIndex moves the row within the grid.
            ' The edit methods therefore re-find the row by its text instead of by its position.
            Napomene_DView.Sort = "SortIndex"

            Me.UltraGrid_Main.DataSource = Napomene_DView
            ' The grid caption shows the row count. Insert and delete refresh it the same way.
            Me.UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760005" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Builds a fresh two-column table and copies rows in the view's sorted order, keeping each
    ''' SortIndex value unchanged. For example, rows with SortIndex 3, 1 and 2 are stored in the
    ''' order 1, 2, 3. Rows deleted from the view are not copied. On any exception the error is
    ''' logged and Nothing is returned.
    ''' </summary>
    Public Function GetNew_ListObj() As cls_settings_predef_napomene_artikal

        Try

            Dim NewConfig_Obj As New cls_settings_predef_napomene_artikal
            NewConfig_Obj.Napomene_DTable = New DataTable
            Call NewConfig_Obj.Napomene_DTable.Columns.Add("Napomene", Type.GetType("System.String"))
            Call NewConfig_Obj.Napomene_DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))

            Dim i As Integer

            For i = 0 To Me.Napomene_DView.Count - 1
                Call NewConfig_Obj.Napomene_DTable.Rows.Add(Napomene_DView.Item(i)("Napomene"), Napomene_DView.Item(i)("SortIndex"))
            Next

            ' Later calls read from this new table's default view. That view has no Sort set, so
            ' rows are read back in the order they were just copied.
            Me.Napomene_DView = NewConfig_Obj.Napomene_DTable.DefaultView

            Return NewConfig_Obj

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760006" & vbNewLine & ex.ToString)
            Return Nothing

        End Try

    End Function

    Public Sub SaveNewConfigParams()

        Try
            ' The global is replaced before serialization. If writing the file fails, the
            ' in-memory config has already changed.
            varConfig_PREDEF_NAPOMENE_ARTIKLI = GetNew_ListObj()
            modFile_SaveObject_Serialized(varConfig_PREDEF_NAPOMENE_ARTIKLI, app_directory & "\" & str_CONFIG_FILE_NAME_Predef_Napomene_Artikli)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760007" & vbNewLine & ex.ToString)

            Dim err_message As String
            err_message = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            ' Failures are logged and also shown to the user as an error message box built from
            ' the exception text.
            Dim frm_ERR As New frm_Pub_MESSAGEBOX(err_message, Enum_MessageBox.MSG_ERROR)
            Call frm_ERR.ShowDialog()

        End Try

    End Sub

    Private Sub Display_GUI()

        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_2)

            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_UPIS)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IZMJENA)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BRISI)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IZMJENA_INDEX)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' In PC mode the on-screen buttons are hidden, the key hint labels are shown, and the
            ' grid fills the form. In touch mode the reverse applies, and the grid keeps its
            ' designer docking.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'pc
                Me.UltraButton_UPIS.Visible = False
                Me.UltraButton_IZMJENA.Visible = False
                Me.UltraButton_BRISI.Visible = False
                Me.UltraButton_IZMJENA_INDEX.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.lbl_F_options_1.Visible = True
                Me.lbl_F_options_2.Visible = True
                Me.UltraGrid_Main.Dock = DockStyle.Fill

            Else
                'touch
                Me.UltraButton_UPIS.Visible = True
                Me.UltraButton_IZMJENA.Visible = True
                Me.UltraButton_BRISI.Visible = True
                Me.UltraButton_IZMJENA_INDEX.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.lbl_F_options_1.Visible = False
                Me.lbl_F_options_2.Visible = False

            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760008" & vbNewLine & ex.ToString)

        End Try

    End Sub

#Region " BUTTONS "

    Private Sub UltraButton_UPIS_Click(sender As Object, e As EventArgs) Handles UltraButton_UPIS.Click

        Try
            Call StartOption_UNOS()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760009" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_IZMJENA_Click(sender As Object, e As EventArgs) Handles UltraButton_IZMJENA.Click

        Try
            Call StartOption_IZMJENA()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760010" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_BRISI_Click(sender As Object, e As EventArgs) Handles UltraButton_BRISI.Click

        Try
            Call StartOption_BRISANJE()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760011" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_IZMJENA_INDEX_Click(sender As Object, e As EventArgs) Handles UltraButton_IZMJENA_INDEX.Click

        Try
            Call StartOption_IZMJENA_INDEX()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760012" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click

        Try
            ' This returns OK instead of the Cancel that Escape returns, but both paths go through
            ' the same FormClosing save.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click

        Try
            ' The grid helper receives only the button's Name, so the designer names are what
            ' select the scroll direction for each of the four buttons.
            Dim cBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, cBtn.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760014" & vbNewLine & ex.ToString)

        End Try

    End Sub

#End Region

#Region " ULTRA GRID MAIN "

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles UltraGrid_Main.AfterRowActivate

        Try
            ' Selecting the activated row keeps the highlight on the row the edit methods act on,
            ' since they all use ActiveRow.
            Me.UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760015" & vbNewLine & ex.ToString)

        End Try

    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout

        Try
            ' Every column starts hidden and read-only. The two calls below then set the header,
            ' width and position for SortIndex and Napomene.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            Me.UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            ' Combined with CellMultiLine on Napomene, a long text wraps and its row grows up to
            ' nine lines high.
            Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 9
            Me.UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 10

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Napomene").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            'column by column the order is here
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "SortIndex", str_GridHeader_SORT, "", CStr(30), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Napomene", str_GridHeader_NAPOMENA, "", CStr(230), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760016" & vbNewLine & ex.ToString)

        End Try

    End Sub

#End Region

    Public Sub StartOption_UNOS()

        Try
            Dim newValue As String = mod_Input_INSERT_TEXT("", 200, frm_PredefNapomeneArtikal_Msg_InsertNapomena)
            ' Cancelling the input returns the sentinel str_SYS_KEYBOARD_CANCELED. Nothing is
            ' added and the form stays clean.
            If newValue = str_SYS_KEYBOARD_CANCELED Then Exit Sub

            'stop refreshing grid
            Me.Refresh()
            Application.DoEvents()

            ' Only the exact empty string is rejected. Text made of spaces passes this check.
            If newValue = "" Then
                Dim frmMsg As New frm_Pub_MESSAGEBOX_TIMER(frm_PredefNapomeneArtikal_Msg_napomenaEmpty, Enum_MessageBox.MSG_ERROR)
                frmMsg.ShowDialog()
                Exit Sub
            End If
            '------------------------------------------------------------------------------

            Dim newRowView As DataRowView = Napomene_DView.AddNew
            newRowView.Item("Napomene") = newValue
            newRowView.Item("SortIndex") = 1
            newRowView.EndEdit()

            ' After sorting, the new row's position is not known, so it is selected by matching
            ' its text.
            Call mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "Napomene", newValue)
            Me.UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
            Me.IsFormDirty = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760017" & vbNewLine & ex.ToString)

            Dim err_message As String
            err_message = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_ERR As New frm_Pub_MESSAGEBOX(err_message, Enum_MessageBox.MSG_ERROR)
            Call frm_ERR.ShowDialog()
            Call mod_log_ErrorFileWrite(ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_IZMJENA()

        Try
            ' Without an active row there is nothing to edit, so the method returns silently.
            ' Delete and index edit follow the same rule.
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.UltraGrid_Main.ActiveRow

            ' The current text pre-fills the input so the user can edit it instead of retyping it.
            Dim oldValue As String = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("Napomene").Value)

            Dim newValue As String = mod_Input_INSERT_TEXT(oldValue, 200, frm_PredefNapomeneArtikal_Msg_InsertNapomena)
            If newValue = str_SYS_KEYBOARD_CANCELED Then Exit Sub

            'stop refreshing grid
            Me.Refresh()
            Application.DoEvents()

            If newValue = "" Then
                Dim frmMsg As New frm_Pub_MESSAGEBOX(frm_PredefNapomeneArtikal_Msg_napomenaEmpty, Enum_MessageBox.MSG_ERROR)
                frmMsg.ShowDialog()
                Exit Sub
            End If
            '------------------------------------------------------------------------------

            'update row vals
            activeRow.Cells("Napomene").Value = newValue

            ' UpdateData commits the pending cell edit from the grid to the bound row in the
            ' DataView.
            Me.UltraGrid_Main.UpdateData()
            Call mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "Napomene", newValue)
            Me.UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(activeRow)
            Me.IsFormDirty = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760018" & vbNewLine & ex.ToString)

            Dim err_message As String
            err_message = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_ERR As New frm_Pub_MESSAGEBOX(err_message, Enum_MessageBox.MSG_ERROR)
            Call frm_ERR.ShowDialog()
            Call mod_log_ErrorFileWrite(ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_BRISANJE()

        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            ''ask for delete
            Dim chooseForm As New frm_Pub_MESSAGEBOX(frm_PredefNapomeneArtikal_Msg_AskDelete, Enum_MessageBox.MSG_QUESTION)
            Call chooseForm.ShowDialog()
            ' Only an OK answer deletes. Closing the question any other way leaves the list
            ' unchanged.
            If Not chooseForm.DialogResult = Windows.Forms.DialogResult.OK Then Exit Sub

            'stop refreshing grid
            Me.Refresh()
            Application.DoEvents()

            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.UltraGrid_Main.ActiveRow
            ' The row's index is captured before deletion so that selection can move to whichever
            ' row takes over that position, usually the row that followed the deleted one.
            Dim activeIndex As Integer = activeRow.Index

            ''delete from datatable
            activeRow.Delete(False)

            Call mod_ultra_grid_SelectRow(Me.UltraGrid_Main, activeIndex)
            Me.UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
            Me.IsFormDirty = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760019" & vbNewLine & ex.ToString)

            Dim err_message As String
            err_message = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_ERR As New frm_Pub_MESSAGEBOX(err_message, Enum_MessageBox.MSG_ERROR)
            Call frm_ERR.ShowDialog()
            Call mod_log_ErrorFileWrite(ex.ToString)

        End Try

    End Sub

    Public Sub StartOption_IZMJENA_INDEX()

        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.UltraGrid_Main.ActiveRow

            Dim oldValue As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(activeRow.Cells("SortIndex").Value))
            ' The text is saved before the SortIndex change, because the re-sort can move the row
            ' and it must be selected again by this text.
            Dim selItem As String = mod_convert_data_DB_To_APP_Get_TEXT(activeRow.Cells("Napomene").Value)
            ' A default of 1 is used only if no branch below assigns a value. Both branches either
            ' set newValue or exit.
            Dim newValue As Integer = 1

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' PC mode uses an integer input dialog. Touch mode uses the shared on-screen
                ' number keyboard, whose value comes back as a Double.
                Dim frmSend As New frm_Input_NUMBER(frm_PredefNapomeneArtikal_Msg_EditIndex, oldValue, Enum_InsertNumber.NR_INTEGER)
                frmSend.ShowDialog()

                If frmSend.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim tmpVal As Integer = CInt(frmSend.newValue)
                    ' A returned -1 is stored as 1. Other values, including 0 and other negatives
                    ' such as -5, are stored as entered.
                    If tmpVal = -1 Then tmpVal = 1
                    newValue = tmpVal

                Else
                    Exit Sub
                End If

            Else
                memFrm_Touch_Keyboard_NUMBER.SetData(oldValue, frm_PredefNapomeneArtikal_Msg_EditIndex, False)
                memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim tmpVal As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                    If tmpVal = -1 Then tmpVal = 1
                    ' CInt rounds halves to the nearest even number, so 2.5 becomes 2 and 3.5
                    ' becomes 4.
                    newValue = CInt(tmpVal)

                Else
                    Exit Sub
                End If
            End If

            'stop refreshing grid
            Me.Refresh()
            Application.DoEvents()

            'update row vals
            activeRow.Cells("SortIndex").Value = newValue
            '-------------------------------------------------------------------------------

            Me.UltraGrid_Main.UpdateData()
            Call mod_ultra_grid_SelectRow(Me.UltraGrid_Main, "Napomene", selItem)
            ' The saved row reference still points to the moved row, so the scroll follows it to
            ' its new position.
            Me.UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(activeRow)
            Me.IsFormDirty = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("46599760020" & vbNewLine & ex.ToString)

            Dim err_message As String
            err_message = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_ERR As New frm_Pub_MESSAGEBOX(err_message, Enum_MessageBox.MSG_ERROR)
            Call frm_ERR.ShowDialog()
            Call mod_log_ErrorFileWrite(ex.ToString)

        End Try

    End Sub

End Class
