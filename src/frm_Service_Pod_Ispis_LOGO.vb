''' <summary>
''' Lets the user replace or remove the company logo held in the shared varConfig_COMP_LOGO_BMP and
''' varConfig_COMP_LOGO_DEFAULT values. The constructor styles the form, shows the current logo and
''' prepares a file dialog limited to .jpg files. F6, F8 and Escape, or the matching buttons, lead
''' into StartOption_IZMJENA, StartOption_BRISI or cancel. Choosing a file loads it, marks the logo
''' as not default, shows it and saves it as JPEG in the application folder. Deleting asks for
''' confirmation, removes that file and restores the built-in resource image. Every method logs
''' exceptions with its own code instead of rethrowing.
''' </summary>
Public Class frm_Service_Pod_Ispis_LOGO
    'ODRADJENO ZA .PC VERZIJU
    Public Sub New()
        ' All setup steps share one Try, so a failure in styling or text setup skips the logo and
        ' dialog setup that follow; the exception is only logged.
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()
            '
            picbox_logo.Image = varConfig_COMP_LOGO_BMP
            '
            OpenFileDialog_Logo.Title = str_Podes_FrmLogo_OpenFile_BMP
            ' Only .jpg files are offered, matching the JPEG format the chosen image is saved in.
            OpenFileDialog_Logo.Filter = "Image files (*.jpg)|*.jpg"
        Catch ex As Exception
            ' Each method logs a distinct numeric code followed by the full exception text, so the
            ' log entry identifies which handler failed.
            mod_log_ErrorFileWrite("2096400" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'KEY PREVIEW 
    Private Sub frm_Service_Podesavanje_Logo_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' The F keys are handled in both PC and touch modes; only what is shown on screen
            ' differs between them.
            If e.KeyCode = Keys.Escape Then
                'Izlaz iz forme
                Me.DialogResult = DialogResult.Cancel

            ElseIf e.KeyCode = Keys.F6 Then
                'F6() - ODABERI LOGO
                StartOption_IZMJENA()
                '
            ElseIf e.KeyCode = Keys.F8 Then
                'F8() - BRISI LOGO
                StartOption_BRISI()
                '
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096401" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'SET ALL STATIC STRINGS
    Sub SetAllStaticStrings()
        Try
            '
            Me.Text = str_Podes_FrmLogo_HeadLine
            lbl_headline.Text = str_Podes_FrmLogo_HeadLine
            lbl_description.Text = str_Podes_FrmLogo_Description
            UltraButton_Browse.Text = str_Btn_ODABERI_LOGO
            UltraButton_Delete.Text = str_Btn_BRISI_LOGO
            lbl_F_options_1.Text = str_Podes_FrmLogo_Foptions_1
            lbl_F_options_2.Text = str_Podes_FrmLogo_Foptions_2
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096403" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'DISPLAY GUI
    Private Sub Display_GUI()
        Try
            'Vanjski izgled programa - BackColor,Fonts
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_headline)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            '
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Browse)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Delete)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            '
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                '
                'PC verzija - Ispis preko tastera F
                UltraButton_Browse.Visible = False
                UltraButton_Delete.Visible = False
                UltraButton_Cancel.Visible = False
                '
                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
                '
            Else
                '
                'Touch verzija - Ispis preko gumba
                UltraButton_Browse.Visible = True
                UltraButton_Delete.Visible = True
                UltraButton_Cancel.Visible = True
                '
                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
                '
            End If
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096404" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'UltraButton_Browse <F6 - ODABERI LOGO>
    Private Sub UltraButton_Browse_Click(sender As Object, e As EventArgs) Handles UltraButton_Browse.Click
        Try
            'F6() - ODABERI LOGO
            StartOption_IZMJENA()
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096406" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'UltraButton_Delete <F8 - OBRISI LOGO>
    Private Sub UltraButton_Delete_Click(sender As Object, e As EventArgs) Handles UltraButton_Delete.Click
        Try
            'F8() - BRISI LOGO
            StartOption_BRISI()
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096407" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'UltraButton_Cancel <ESC - CANCEL>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            'CANCEL.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096408" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'StartOption_IZMJENA() - F6
    Sub StartOption_IZMJENA()
        Try
            'OPEN OpenFileDialog_Logo
            If OpenFileDialog_Logo.ShowDialog = Windows.Forms.DialogResult.OK Then
                'OK IS PRESSED 
                varConfig_COMP_LOGO_BMP = mod_public_Get_Image_From_file(OpenFileDialog_Logo.FileName)
                '
                'Logo nije defaultni
                varConfig_COMP_LOGO_DEFAULT = False
                '
                'Prikazi logo
                picbox_logo.Image = varConfig_COMP_LOGO_BMP
                '
                'Spremi logo
                Call mod_public_Save_Image_To_file(varConfig_COMP_LOGO_BMP, app_directory & "\" & str_CONFIG_FILE_NAME_company_logo, System.Drawing.Imaging.ImageFormat.Jpeg)
                '
            End If
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096409" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    'StartOption_BRISI() - F8
    Sub StartOption_BRISI()
        Try
            'Provjeri je li logo nije defaultni
            If varConfig_COMP_LOGO_DEFAULT = True Then Exit Sub
            '
            'OPEN FORM - frm_Pub_MESSAGEBOX - to ask user to confirm deleting the logo
            Dim frmResult As Windows.Forms.DialogResult
            ' Using disposes the message box after its DialogResult has been read.
            Using frm As New frm_Pub_MESSAGEBOX(str_Podes_FrmLogo_MsgBox_AskDelete, Enum_MessageBox.MSG_QUESTION)
                frm.ShowDialog()
                frmResult = frm.DialogResult
            End Using
            '
            'Test form - did user press QUESTION VALIDATE button
            If frmResult <> Windows.Forms.DialogResult.OK Then
                'QUESTION VALIDATE BUTTON IS NOT PRESSED - exit sub. 
                Exit Sub
            End If
            '
            'OBRISI LOGO
            Dim isFileDeleted As Boolean
            ' Removes the file written by StartOption_IZMJENA; the built-in image is then restored
            ' whatever this call returns.
            isFileDeleted = modFile_DeleteFile(app_directory & "\" & str_CONFIG_FILE_NAME_company_logo)
            '
            'Postavi defaultni logo
            varConfig_COMP_LOGO_BMP = My.Resources.img_bluepos_logo_300_x_100
            ' Setting the flag back to True makes a later F8 exit at the first check until a new
            ' logo is chosen with F6.
            varConfig_COMP_LOGO_DEFAULT = True
            '
            'Prikazi informaciju korisniku
            picbox_logo.Image = varConfig_COMP_LOGO_BMP
            '
        Catch ex As Exception
            mod_log_ErrorFileWrite("2096410" & Environment.NewLine & ex.ToString)
        End Try
    End Sub
    '
End Class
