' Modal dialog that shows the date and amount of a cls_ser_DNEVNI_POLOG_Item, or two error-styled
' messages when the item is Nothing. The constructor blanks the value labels, applies skin styling
' through Display_GUI and then sets the static captions. The value labels stay empty until SetData
' is called. Escape, Enter and the OK button all end the dialog with DialogResult OK. Every method
' catches its own exceptions and writes them to the error log with a distinct numeric prefix
' instead of rethrowing.
#Region " IMPORTS "

#End Region 'IMPORTS

Public Class frm_Djelatnik_POLOG_INFO

#Region " VARIABLES "
    ''' <summary>
    ''' Holds the item last passed to SetData, and is only read inside SetData.
    ''' </summary>
    Dim CurObj As cls_ser_DNEVNI_POLOG_Item
#End Region 'VARIABLES

#Region " NEW / DISPOSE / LOAD "

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Cleared so that design-time text never shows before SetData fills these labels.
            lbl_description_1.Text = ""
            lbl_description_2.Text = ""

            lbl_nadnevak.Text = ""
            lbl_polog.Text = ""

            Display_GUI()
            Call SetAllStaticStrings()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720900" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_Polog_Info_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape and Enter both return OK, so the caller cannot tell from the result which key
            ' closed the dialog.
            If e.KeyCode = Keys.Escape Then
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf e.KeyCode = Keys.Enter Then
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720901" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region ' NEW / DISPOSE / LOAD 

#Region " PUBLIC FUNCTIONS "

    Public Sub SetAllStaticStrings()
        Try
            ' The window title reuses the first static caption.
            Me.Text = str_Djelatnik_Polog_Info_LblStat_1

            lbl_stat1.Text = str_Djelatnik_Polog_Info_LblStat_1
            lbl_stat2.Text = str_Djelatnik_Polog_Info_LblStat_2
            lbl_stat3.Text = str_Djelatnik_Polog_Info_LblStat_3

            lab_F_options.Text = str_Djelatnik_Polog_Info_Foptions

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720902" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_ser_DNEVNI_POLOG_Item)
        Try
            CurObj = InObj

            If CurObj IsNot Nothing Then

                lbl_nadnevak.Text = CurObj.Nadnevak.ToString("dd.MM.yyyy")
                ' The "####,##0.00" format groups thousands and keeps two decimals, so 1234.5
                ' shows as 1,234.50, with separators taken from the current culture.
                lbl_polog.Text = CurObj.Iznos.ToString("####,##0.00")

                lbl_description_1.Text = str_Djelatnik_Polog_Info_Lbl_Desc_1_POLOG_PRISUTAN
                lbl_description_2.Text = str_Djelatnik_Polog_Info_Lbl_Desc_2_POLOG_PRISUTAN

                Call SET_GUI_FORMS_LABEL_OK(lbl_description_1)
                Call SET_GUI_FORMS_LABEL_STATIC(lbl_description_2)
            Else
                ' With no item, the date and amount labels and their captions are hidden, leaving
                ' only the two not-present messages.
                lbl_nadnevak.Text = ""
                lbl_polog.Text = ""

                lbl_nadnevak.Visible = False
                lbl_polog.Visible = False
                lbl_stat2.Visible = False
                lbl_stat3.Visible = False

                lbl_description_1.Text = str_Djelatnik_Polog_Info_Lbl_Desc_1_POLOG_NIJE_PRISUTAN
                lbl_description_2.Text = str_Djelatnik_Polog_Info_Lbl_Desc_2_POLOG_NIJE_PRISUTAN

                Call SET_GUI_FORMS_LABEL_ERROR(lbl_description_1)
                Call SET_GUI_FORMS_LABEL_ERROR(lbl_description_2)
            End If

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720903" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the same result as Escape or Enter, and the button is visible only when the program
    ''' type is not PC.
    ''' </summary>
    Private Sub UltraButton_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try

            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720904" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region 'PUBLIC FUNCTIONS

#Region " PRIVATE FUNCTIONS "

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_nadnevak)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_polog)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_description_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_description_2)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)

            ' On the PC program type the OK button is hidden and lab_F_options is shown instead,
            ' and any other type shows the button and hides the label.
            If (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC) Then
                UltraButton_OK.Visible = False
                lab_F_options.Visible = True
            Else
                UltraButton_OK.Visible = True
                lab_F_options.Visible = False
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720905" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region ' PRIVATE FUNCTIONS

End Class
