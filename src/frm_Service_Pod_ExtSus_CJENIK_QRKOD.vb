''' <summary>
''' Web cjenik s QR kodom: lozinka za web servis, provjera pristupa (F7) i slanje cjenika aktivnih artikala (F8).
''' Provjera i slanje idu kroz frm_Pub_WAIT_BW_MAIN, koji vraća odgovor servisa.
''' </summary>
Public Class frm_Service_Pod_ExtSus_CJENIK_QRKOD
    ''' <summary>
    ''' Set only when a new password is entered. Run_WEB_CJENIK clears it after saving, and
    ''' FormClosing checks it so an unsaved password is still written on exit.
    ''' </summary>
    Private Flag_Is_Changed As Boolean = False

    Sub New()
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kod svakog zatvaranja (i ESC) spremaju se izmjene, ako ih je bilo.
            If Flag_Is_Changed Then
                ' The whole global QR price-list configuration is serialized, not only the
                ' password.
                modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_QR_KOD_CJENIK, app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_QRkod_cjenik)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F6 sets the password, F7 tests access and F8 uploads. ESC goes through
            ' StartOption_EXIT, which closes the form.
            If e.KeyCode = Keys.Escape Then
                StartOption_EXIT()
            ElseIf e.KeyCode = Keys.F6 Then
                StartOption_LOZINKA()
            ElseIf e.KeyCode = Keys.F7 Then
                StartOption_TEST()
            ElseIf e.KeyCode = Keys.F8 Then
                StartOption_UPLOAD()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "CJENIK - QR KOD"
            lbl_description.Text = "Web cjenik s QR kodom: lozinka, provjera pristupa i slanje trenutnog cjenika."
            lbl_stat1.Text = "Lozinka:"
            lbl_F_options_1.Text = "F6 - Lozinka    F7 - Provjera pristupa"
            lbl_F_options_2.Text = "F8 - Slanje cjenika    ESC - Izlaz"
            UltraButton_Lozinka.Text = "Lozinka"
            UltraButton_Test.Text = "Provjera"
            UltraButton_Upload.Text = "Slanje cjenika"
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayCurrentConfig()
        Try
            ' Only the masked form of the stored password is shown, never the password text
            ' itself.
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_lozinka)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Lozinka)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Test)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Upload)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC: samo opis tipki; ostale vrste programa: botuni na ekranu.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Lozinka.Visible = Not IsPC
            UltraButton_Test.Visible = Not IsPC
            UltraButton_Upload.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
            lbl_F_options_2.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Lozinka.Click, UltraButton_Test.Click, UltraButton_Upload.Click, UltraButton_Cancel.Click
        Try
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Lozinka"
                    StartOption_LOZINKA()
                Case "UltraButton_Test"
                    StartOption_TEST()
                Case "UltraButton_Upload"
                    StartOption_UPLOAD()
                Case "UltraButton_Cancel"
                    StartOption_EXIT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LOZINKA()
        Try
            Dim xVAL As String = mod_INPUT.mod_Input_INSERT_TEXT("", 40, "Unesite lozinku web cjenika")
            ' Only the keyboard's cancel marker aborts. Any other returned value, including an
            ' empty one, becomes the new password.
            If xVAL = str_SYS_KEYBOARD_CANCELED Then Return
            ' The change is made only in memory here. It reaches the file on close or just before
            ' the next test or upload.
            varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka = xVAL
            Flag_Is_Changed = True
            lbl_lozinka.Text = mod_PUBLIC_FUNCTIONS.mod_public_Get_StarsPasswordString(varConfig_EXT_SUSTAVI_QR_KOD_CJENIK.v_Lozinka)
        Catch ex As Exception
            ' The error text is passed through the database error message helper before being
            ' shown, and the full exception is also logged.
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.Message), Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5867008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_TEST()
        Try
            ' A test sends no argument object; only the action tells the wait form what to do.
            Run_WEB_CJENIK(Enum_DB_Wait.TEST_QR_KOD_WEB_CJENIK, Nothing)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867900" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Šalje cjenik aktivnih artikala (šifra, naziv, jedinica mjere, MPC).
    ''' </summary>
    Public Sub StartOption_UPLOAD()
        Try
            Dim qArtikli As New cls_osn_ARTIKAL_List
            ' Only active articles are requested. The query result replaces qArtikli, and its list
            ' table is used below.
            qArtikli.Query_ar_is_active = 1
            qArtikli = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(qArtikli)
            Dim objCjenik As New cls_rest_QRCODE_CJENIK
            ' ToTable with False keeps duplicate rows and copies only the code, name, unit and
            ' retail price columns, in that order, into a new table.
            objCjenik.Cjenik_DTable = qArtikli.Lista_DTable.DefaultView.ToTable(False, "ar_sifra", "ar_naziv", "ar_jmj", "ar_cijena_mpc_1")
            Run_WEB_CJENIK(Enum_DB_Wait.UPLOAD_QR_KOD_WEB_CJENIK, objCjenik)
        Catch ex As Exception
            Dim frm_Msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Msg.ShowDialog()
            mod_log_ErrorFileWrite("5867901" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Lozinka mora biti spremljena prije poziva, jer je web servis čita iz postavki.
    Private Sub Run_WEB_CJENIK(ByVal inAction As Enum_DB_Wait, ByVal inArgument As Object)
        If Flag_Is_Changed Then
            modFile_SaveObject_Serialized(varConfig_EXT_SUSTAVI_QR_KOD_CJENIK, app_directory & "\" & str_CONFIG_FILE_NAME_ExtSust_QRkod_cjenik)
            Flag_Is_Changed = False
        End If
        Dim frm As New frm_Pub_WAIT_BW_MAIN
        frm.enum_IndexDBAction = inAction
        frm.ArgumentObj_1 = inArgument
        frm.ShowDialog()
        Dim frm_Msg As frm_Pub_MESSAGEBOX
        ' Any result other than OK, including a close without a result, is treated as failure and
        ' shows the error text.
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            frm_Msg = New frm_Pub_MESSAGEBOX(CStr(frm.ResObj), Enum_MessageBox.MSG_INFO)
        Else
            frm_Msg = New frm_Pub_MESSAGEBOX(frm.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
        End If
        frm_Msg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Exit only sets DialogResult, which closes the modal form; saving is left to FormClosing.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try
            ' Zatvaranje modalne forme pokreće FormClosing, koji sprema izmjene.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("5867009" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
