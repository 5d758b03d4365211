''' <summary>
''' Asks before deleting a record that other records use: lists them (for ARTIKLI the second
''' table of the DeleteInfo result, otherwise the first). PRIHVATI/ENTER return DialogResult.OK,
''' ODUSTANI/ESC DialogResult.Cancel.
''' </summary>
Public Class frm_Osn_DELETE_Ask

    Sub New()
        Try
            InitializeComponent()
            ' The styling is applied in the constructor, so it is already in place before the
            ' caller runs DisplayData.
            Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("752000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The title is the enum member name with underscores turned into spaces, so a member A_B gives
    ''' "BRISANJE - A B". For ARTIKLI the DataSet must contain at least two tables; otherwise the
    ''' exception is only logged and the grid stays unbound.
    ''' </summary>
    Public Sub DisplayData(ByVal in_Name As String, ByVal in_DataType As Enum_Form_Data_DeleteAsk, ByVal in_DataSet As DataSet)
        Try
            Me.Text = "BRISANJE - " & in_DataType.ToString.Replace("_", " ")
            ' The doubled quote characters put literal quotes around the name.
            lbl_description.Text = "Podatak """ & in_Name & """ koriste sljedeći podaci. Želite li ga ipak obrisati?"
            If in_DataType = Enum_Form_Data_DeleteAsk.ARTIKLI Then
                UltraGrid_Main.DataSource = in_DataSet.Tables(1)
            Else
                UltraGrid_Main.DataSource = in_DataSet.Tables(0)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("752001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osn_DELETE_Ask_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter Then
            ' OK only reports the user's confirmation. The caller still has to do the delete.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' Rows use the skin's OK row colour, while the error form uses its error row colour.
            UltraGrid_Main.DisplayLayout.Override.RowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_OK_BackColor
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' For the PC program type the on-screen buttons are hidden and the F-key hint is
            ' shown; for any other type it is the reverse. ENTER and ESC work in both cases.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("752002" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
