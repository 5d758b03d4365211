''' <summary>
''' Shows why a record cannot be deleted: the records that still use it (first table of the
''' DeleteInfo result). Only closes; ENTER, ESC and the button return DialogResult.Cancel.
''' </summary>
Public Class frm_Osn_DELETE_Error

    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("751000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData(ByVal in_Name As String, ByVal in_DataType As Enum_Form_Data_DeleteError, ByVal in_DataSet As DataSet)
        Try
            ' The title is built the same way as in the confirmation form, from the enum member
            ' name with underscores replaced by spaces.
            Me.Text = "BRISANJE - " & in_DataType.ToString.Replace("_", " ")
            lbl_description.Text = "Podatak """ & in_Name & """ nije moguće obrisati jer ga koriste sljedeći podaci:"
            ' The grid is always bound to the first table, so the DataSet needs at least one.
            ' Otherwise the exception is only logged.
            UltraGrid_Main.DataSource = in_DataSet.Tables(0)
        Catch ex As Exception
            mod_log_ErrorFileWrite("751001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osn_DELETE_Error_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Both keys return Cancel. This form has no result that lets the caller go on with the
        ' delete.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            UltraButton_OK.Text = str_Btn_PRIHVATI
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' Rows use the skin's error row colour, which sets them apart from the confirmation
            ' form.
            UltraGrid_Main.DisplayLayout.Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_Error_BackColor
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)

            ' The same PC switch as the confirmation form is used here, applied to the single
            ' button and the F-key hint.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("751002" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
