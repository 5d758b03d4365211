''' <summary>
''' Dialog that asks for a typed barcode and reports which article it belongs to. The constructor
''' styles the controls and then sets their captions. Escape or the Cancel button closes the dialog
''' with Cancel. Enter or the OK button runs the same lookup through the barcode parser, stores the
''' result in the two public fields and closes the dialog with OK. Callers read those fields after
''' the dialog returns OK.
''' </summary>
Public Class frm_Osnovno_ARTIKLI_BARCODE_Search

    ''' <summary>
    ''' Set only by a confirmed OK with non-blank input. It stays empty after Cancel, so callers
    ''' should read it only on an OK result.
    ''' </summary>
    Public CurrentBarCode As String = ""
    Public CurrentSifra As String = ""

    Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()

        Catch ex As Exception
            ' Errors are only logged, so the form can still open with partial styling or captions.
            mod_log_ErrorFileWrite("8710300" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Osnovno_ListBig_Artikli_SearchBarCode_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                DialogResult = DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                ' Passing Nothing is fine here because the OK handler never reads its sender or
                ' event arguments.
                UltraButton_OK_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710302" & vbNewLine & ex.ToString)
        End Try
    End Sub
#Region "GUI"
    Sub SetAllStaticStrings()
        Try
            Me.Text = frm_SrchArtBarCode_Main
            lbl_main.Text = frm_SrchArtBarCode_Main
            lbl_description.Text = frm_SrchArtBarCode_Desc
            lbl_stat_1.Text = frm_SrchArtBarCode_LblStat1
            lbl_F_options.Text = frm_SrchArtBarCode_Foptions

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710303" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub Display_GUI()

        Try
            'form
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'labels
            SET_GUI_FORMS_LABEL_MAIN(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            'txtbox
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_BarCode)
            'f options
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            'ultrabuton 
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            'PC VS TOUCH
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' PC mode hides the touch buttons and shows the key-hint label instead. The other
                ' program types reverse this.
                UltraButton_Cancel.Visible = False
                UltraButton_OK.Visible = False
                lbl_F_options.Visible = True

            Else
                UltraButton_Cancel.Visible = True
                UltraButton_OK.Visible = True
                lbl_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710304" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "TEXTBOX"
    Private Sub txt_ALL_GotFocus(sender As Object, e As System.EventArgs) Handles txt_BarCode.GotFocus
        Try
            ' Only txt_BarCode is wired to this handler, so the cast succeeds. Any other sender
            ' would throw and be logged.
            Dim obj As TextBox = CType(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(obj)

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710305" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As System.EventArgs) Handles txt_BarCode.LostFocus
        Try
            Dim obj As TextBox = CType(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(obj)

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710306" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "BUTTONS"
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710307" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            ' Blank or whitespace-only input leaves the dialog open, with no fields set and no
            ' DialogResult.
            If txt_BarCode.Text.Trim = "" Then
                Exit Sub
            End If


            Dim ObjBarCodeParser As cls_rest_BARCODE_RESULT
            ObjBarCodeParser = mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_MAIN(txt_BarCode.Text.Trim)
            ' When the parser returns an article row, the fields take that row's stored barcode
            ' and sifra. This can differ from what was typed.
            If ObjBarCodeParser.Article_Row IsNot Nothing Then
                CurrentBarCode = mod_convert_data_DB_To_APP_Get_TEXT(ObjBarCodeParser.Article_Row.Item("ar_barcode"))
                CurrentSifra = mod_convert_data_DB_To_APP_Get_TEXT(ObjBarCodeParser.Article_Row.Item("ar_sifra"))
            Else
                ' With no matching article, both fields fall back to the trimmed input. For
                ' example, " 123 " gives "123" for each.
                CurrentBarCode = txt_BarCode.Text.Trim
                CurrentSifra = txt_BarCode.Text.Trim
            End If

            ' Setting DialogResult closes the form when it is shown modally, handing the filled
            ' fields back to the caller.
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_log_ErrorFileWrite("8710308" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


End Class
