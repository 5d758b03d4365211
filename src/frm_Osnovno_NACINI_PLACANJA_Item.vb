''' <summary>
''' Upis i izmjena načina plaćanja: naziv, sistemska kategorija plaćanja (SYS_PLACANJA, odabir F4),
''' provizija, redoslijed (np_sort), index i aktivnost. Lista postavlja Max_Sort_Index prije
''' DisplayData, a CurPlacanjaCount (broj postojećih načina) nakon njega; novi način plaćanja dobiva
''' redoslijed Max_Sort_Index i index CurPlacanjaCount + 1. Na OK (F9) sprema se u bazu.
''' </summary>
Public Class frm_Osnovno_NACINI_PLACANJA_Item

    ''' <summary>
    ''' Holds the item given to DisplayData, or the default new item. After a successful OK it holds
    ''' the object returned by the database update or insert, which the caller reads once ShowDialog
    ''' returns OK.
    ''' </summary>
    Public var_CurrentNacinPlacanja As New cls_osn_VRSTA_PLACANJA_Item
    ''' <summary>
    ''' Read by DisplayData when it builds a new item, so it must be set before DisplayData is
    ''' called. It becomes the new item's SortIndex.
    ''' </summary>
    Public Max_Sort_Index As Integer = 1
    ''' <summary>
    ''' Read only in the Load handler, which runs at ShowDialog, so setting it after DisplayData
    ''' still takes effect. For example, with 4 existing methods a new one starts with index 5.
    ''' </summary>
    Public CurPlacanjaCount As Integer = 0
    Private enum_FormMode As Enum_DialogMode

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_NACINI_PLACANJA_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SetAllStaticStrings()
            ' In new mode this overwrites the index that DisplayData put into txt_index, because
            ' Load runs after DisplayData and after the caller sets CurPlacanjaCount. Edit mode
            ' keeps the stored index.
            If enum_FormMode = Enum_DialogMode.VIEW_NEW Then txt_index.Text = CStr(CurPlacanjaCount + 1)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_NACINI_PLACANJA_Item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Keys.F9
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            lbl_stat1.Text = str_PT_VRSTA_PLACANJA
            lbl_stat2.Text = str_PT_KATEGORIJA
            lbl_stat3.Text = "Provizija %:"
            lbl_stat4.Text = "Redoslijed:"
            lbl_stat5.Text = "Index:"
            lbl_stat6.Text = "Aktivan (D/N):"
            txt_name.Tag = "NAZIV NAČINA PLAĆANJA"
            txt_provizija.Tag = "PROVIZIJA %"
            txt_sort.Tag = "REDOSLIJED"
            txt_index.Tag = "INDEX"
            txt_active.Tag = "AKTIVAN (D/N)"
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            ' Any mode other than edit or new, including read-only, gets the review title.
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = "NAČIN PLAĆANJA - IZMJENA"
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = "NAČIN PLAĆANJA - UPIS"
                Case Else
                    Me.Text = "NAČIN PLAĆANJA - PREGLED"
            End Select
            ' Both hint lines are set the same way in every mode. txt_ALL_GotFocus swaps the first
            ' line while the category box has focus.
            lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
            lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData(ByVal in_data As cls_osn_VRSTA_PLACANJA_Item, ByVal ViewInfo As Enum_DialogMode)
        Try
            enum_FormMode = ViewInfo
            If in_data Is Nothing Then
                ' A new item starts with ID -1 and category -1. OK rejects a category below zero,
                ' so a category must be picked from the list before a new method can be saved. The
                ' item starts active, with SortIndex taken from Max_Sort_Index.
                in_data = New cls_osn_VRSTA_PLACANJA_Item With {.ID = -1, .Naziv = "", .Kategorija_ID = -1, .SortIndex = Max_Sort_Index, .Is_Active = True}
            End If
            var_CurrentNacinPlacanja = in_data

            txt_name.Text = in_data.Naziv
            lbl_name.Text = in_data.Naziv
            ' The selected category ID is kept as text in this label. UltraButton_OK_Click reads
            ' it from here, and StartOption_SELECT_KATEGORIJA writes it here.
            lbl_kategorija_ID.Text = CStr(in_data.Kategorija_ID)
            txt_kategorija.Text = in_data.SysKat_Naziv_Long
            lbl_kategorija.Text = in_data.SysKat_Naziv_Long
            ' The edit text uses a fixed two-decimal pattern, so 2.5 becomes '2.50'. The read-only
            ' label uses N2, which also adds the current culture's group separators, so 1234.5
            ' shows as '1,234.50' under English formatting.
            txt_provizija.Text = in_data.Provizija.ToString("0.00")
            lbl_provizija.Text = in_data.Provizija.ToString("N2")
            txt_sort.Text = CStr(in_data.SortIndex)
            lbl_sort.Text = CStr(in_data.SortIndex)
            txt_index.Text = CStr(in_data.Index)
            lbl_index.Text = CStr(in_data.Index)
            ' The text box holds the one-letter str_D or str_N that OK compares against, while the
            ' read-only label shows the full words.
            txt_active.Text = If(in_data.Is_Active, str_D, str_N)
            lbl_active.Text = If(in_data.Is_Active, str_DA, str_NE)

            ' Labels show only in read-only mode, and text boxes only in new and edit modes. The
            ' buttons are toggled only outside PC mode.
            Dim readOnlyView As Boolean = (enum_FormMode = Enum_DialogMode.VIEW_READONLY)
            For Each lbl As Label In {lbl_name, lbl_kategorija, lbl_provizija, lbl_sort, lbl_index, lbl_active}
                lbl.Visible = readOnlyView
            Next
            For Each txt As TextBox In {txt_name, txt_kategorija, txt_provizija, txt_sort, txt_index, txt_active}
                txt.Visible = Not readOnlyView
            Next
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
                For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_OK, UltraButton_Keyboard, UltraButton_up, UltraButton_down, UltraButton_Kategorija_Select}
                    btn.Visible = Not readOnlyView
                Next
            End If
            If Not readOnlyView Then
                txt_name.Select()
                txt_name.Focus()
            End If
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            For Each lbl As Label In {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In {lbl_name, lbl_kategorija, lbl_provizija, lbl_sort, lbl_index, lbl_active}
                SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            For Each txt As TextBox In {txt_name, txt_kategorija, txt_provizija, txt_sort, txt_index, txt_active}
                SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt)
            Next
            ' Kategorija se bira samo s liste (F4 ili gumb), pa se ne tipka.
            txt_kategorija.ReadOnly = True
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Keyboard, UltraButton_up, UltraButton_down, UltraButton_OK, UltraButton_Cancel, UltraButton_Kategorija_Select}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sistemske kategorije plaćanja dolaze iz radnih tablica (var_DTable_PLACANJA_SYS); kad još nisu
    ''' učitane, čitaju se iz baze. Kategorija OSTALO je sistemska i lista je ne nudi.
    ''' </summary>
    Public Sub StartOption_SELECT_KATEGORIJA()
        Try
            ' Working table 6 is loaded from the database only when var_DTable_PLACANJA_SYS is
            ' still Nothing, and is kept there for later calls.
            If var_DTable_PLACANJA_SYS Is Nothing Then var_DTable_PLACANJA_SYS = var_DatabaseObject.DBase_Djelatnik_INIT_ALL_WORKING_TABLES().Tables(6)
            Dim kategorije_DTable As New DataTable
            ' The list dialog gets columns named np_category_fk and np_name, filled from
            ' sypl_id_pk and sypl_name_long. The result is read back by the name np_category_fk,
            ' so these names must match.
            kategorije_DTable.Columns.Add("np_category_fk", Type.GetType("System.Int32"))
            kategorije_DTable.Columns.Add("np_name", Type.GetType("System.String"))
            For Each row As DataRow In var_DTable_PLACANJA_SYS.Rows
                kategorije_DTable.Rows.Add(mod_convert_data_DB_To_APP_Get_INTEGER(row("sypl_id_pk")), mod_convert_data_DB_To_APP_Get_TEXT(row("sypl_name_long")))
            Next
            Dim frm As New frm_Pub_LIST_SELECT_SMALL
            frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.NACINI_PLACANJA
            frm.SetData(kategorije_DTable)
            frm.ShowDialog()
            If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim kat_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_SortByRow.Cells("np_category_fk").Value)
                lbl_kategorija_ID.Text = CStr(kat_ID)
                ' The name is looked up again by ID rather than taken from the chosen row. The
                ' label and the text box get the same text.
                txt_kategorija.Text = modDjelatnik_Get_SYS_PLACANJE_NAME_LONG_BY_ID(kat_ID)
                lbl_kategorija.Text = txt_kategorija.Text
            End If
            ' Focus returns to the category box whether or not a category was chosen.
            txt_kategorija.Select()
            txt_kategorija.Focus()
        Catch ex As Exception
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_name.KeyDown, txt_kategorija.KeyDown, txt_provizija.KeyDown, txt_sort.KeyDown, txt_index.KeyDown, txt_active.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            ElseIf e.KeyCode = Keys.F4 And sender Is txt_kategorija Then
                StartOption_SELECT_KATEGORIJA()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Aktivnost je D ili N: D/N postavljaju vrijednost, svaka druga tipka daje N.
    ''' </summary>
    Private Sub txt_active_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_active.KeyPress
        ' Control characters such as Backspace pass through unchanged.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        ' Any other key replaces the whole text. A key whose upper case equals the first character
        ' of str_D sets str_D, and every other key sets str_N, so typing leaves only one of the
        ' two values.
        txt_active.Text = If(Char.ToUpper(e.KeyChar) = CChar(str_D), str_D, str_N)
        ' Handled stops the typed character from also being inserted.
        e.Handled = True
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles txt_name.Click, txt_kategorija.Click, txt_provizija.Click, txt_sort.Click, txt_index.Click, txt_active.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Return
            Dim txtbox As TextBox = CType(sender, TextBox)
            ' Outside PC mode the category box opens the category list instead of the keyboard, in
            ' line with its read-only setting.
            If txtbox Is txt_kategorija Then
                StartOption_SELECT_KATEGORIJA()
                Return
            End If
            memFrm_Touch_Keyboard_FULL.SetData(txtbox.Text, txtbox.MaxLength, CStr(txtbox.Tag))
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = System.Windows.Forms.DialogResult.OK Then txtbox.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            txtbox.Select()
            txtbox.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs) Handles txt_name.GotFocus, txt_kategorija.GotFocus, txt_provizija.GotFocus, txt_sort.GotFocus, txt_index.GotFocus, txt_active.GotFocus
        SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
        If sender Is txt_kategorija Then
            ' The first hint line follows focus: it shows the F4 hint on the category box and the
            ' save hint on every other box.
            lab_F_options_1.Text = "F4 - Odabir kategorije plaćanja"
        Else
            lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
        End If
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs) Handles txt_name.LostFocus, txt_kategorija.LostFocus, txt_provizija.LostFocus, txt_sort.LostFocus, txt_index.LostFocus, txt_active.LostFocus
        SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            Dim err_Msg As String = ""
            Dim err_Txt As TextBox = Nothing
            Dim obj As New cls_osn_VRSTA_PLACANJA_Item
            obj.Naziv = txt_name.Text.Trim
            ' All fields are converted before validation. The category ID comes from the hidden
            ' label, not from the displayed name.
            obj.Kategorija_ID = mod_convert_data_STRING_To_INTEGER(lbl_kategorija_ID.Text)
            obj.Provizija = mod_convert_data_STRING_To_DOUBLE(txt_provizija.Text)
            obj.SortIndex = mod_convert_data_STRING_To_INTEGER(txt_sort.Text)
            obj.Index = mod_convert_data_STRING_To_INTEGER(txt_index.Text)
            ' The method is active only when the text equals str_D exactly. Anything else,
            ' including empty text, saves as inactive.
            obj.Is_Active = (txt_active.Text = str_D)
            ' Checks run in order and the first failure wins. For example, a blank name with no
            ' category reports only the name. Focus then goes to the field at fault, and the
            ' dialog stays open.
            If obj.Naziv = "" Then
                err_Msg = "Naziv načina plaćanja nije upisan!" : err_Txt = txt_name
            ElseIf obj.Kategorija_ID < 0 Then
                err_Msg = "Kategorija plaćanja nije odabrana!" : err_Txt = txt_kategorija
            ElseIf txt_provizija.Text.Trim <> "" And Not IsNumeric(txt_provizija.Text) Then
                err_Msg = "Provizija mora biti broj!" : err_Txt = txt_provizija
            ElseIf obj.SortIndex < 0 Then
                err_Msg = "Redoslijed mora biti cijeli broj!" : err_Txt = txt_sort
            ElseIf obj.Index < 0 Then
                err_Msg = "Index mora biti cijeli broj!" : err_Txt = txt_index
            End If
            If err_Msg <> "" Then
                Dim memSadr As New frm_Pub_MESSAGEBOX(err_Msg, Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                err_Txt.Select()
                err_Txt.Focus()
                Return
            End If
            ' Category names are copied from the system table by ID so that the saved object
            ' carries them. If the long-name lookup returns an empty string, the text shown in the
            ' box is used instead.
            obj.SysKat_Naziv_Long = modDjelatnik_Get_SYS_PLACANJE_NAME_LONG_BY_ID(obj.Kategorija_ID)
            obj.SysKat_Naziv_Short = modDjelatnik_Get_SYS_PLACANJE_NAME_SHORT_BY_ID(obj.Kategorija_ID)
            If obj.SysKat_Naziv_Long = "" Then obj.SysKat_Naziv_Long = txt_kategorija.Text

            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                obj.ID = var_CurrentNacinPlacanja.ID
                ' Update and insert both return an object, which replaces obj and becomes
                ' var_CurrentNacinPlacanja. The edit path sends the original ID.
                obj = var_DatabaseObject.DBase_Update_NACINI_PLACANJA(obj)
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                obj = var_DatabaseObject.DBase_Insert_NACINI_PLACANJA(obj)
            End If
            ' This is only reached if no exception was thrown. A database error is shown instead,
            ' and the dialog stays open with the earlier object unchanged.
            var_CurrentNacinPlacanja = obj
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim memSadr As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            memSadr.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_Kategorija_Select_Click(sender As Object, e As EventArgs) Handles UltraButton_Kategorija_Select.Click
        StartOption_SELECT_KATEGORIJA()
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Reuses the click handler, so on the category box this opens the category list
            ' instead of the keyboard.
            If TypeOf Me.ActiveControl Is TextBox Then txt_ALL_Click(Me.ActiveControl, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2594010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_UpDown_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click
        ' Down moves forward and up moves back through tab stops, wrapping like the arrow keys.
        Me.SelectNextControl(Me.ActiveControl, sender Is UltraButton_down, True, True, True)
    End Sub

End Class
