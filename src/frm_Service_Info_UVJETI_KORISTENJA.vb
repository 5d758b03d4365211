''' <summary>
''' Uvjeti korištenja programa. Pri pokretanju (svakih 30 dana, mod_startup_Init_UVJETI_KORISTENJA_INFO) traže
''' prihvaćanje: Prihvaćam zatvara s OK, Ne prihvaćam s Cancel (program tada završava). Iz kontrolnog centra
''' (Info - Uvjeti korištenja) otvaraju se samo za čitanje.
''' </summary>
Public Class frm_Service_Info_UVJETI_KORISTENJA

    ''' <summary>
    ''' True: samo pregled (gumb za prihvaćanje se ne prikazuje).
    ''' </summary>
    Private var_IsSamoPregled As Boolean

    ''' <summary>
    ''' The order of these calls matters. var_IsSamoPregled must be stored before
    ''' SetAllStaticStrings runs, because that method reads it to hide the OK button. Any exception
    ''' is only logged, so the form can still be shown with only part of its setup done.
    ''' </summary>
    Public Sub New(ByVal IsSamoPregled As Boolean)
        Try
            InitializeComponent()
            ' False means acceptance mode, where both OK and Cancel are offered. True means
            ' read-only viewing, where Escape or Cancel is the only way out.
            var_IsSamoPregled = IsSamoPregled
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("5604000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_UC_Admin_tool_ser_UVJETI_KORISTENJA
            txt_uvjeti.Text = "1. Program se koristi u skladu s licencom izdanom za ovo računalo i objekt naveden u licenci." & vbCrLf & vbCrLf &
                "2. Korisnik je odgovoran za točnost podataka koje unosi, za primjenu propisa o fiskalizaciji i porezima te za redovitu izradu sigurnosnih kopija baze podataka." & vbCrLf & vbCrLf &
                "3. Program se ne smije umnožavati, mijenjati niti ustupati trećim osobama bez odobrenja nositelja prava." & vbCrLf & vbCrLf &
                "4. Nositelj prava ne odgovara za štetu nastalu nepravilnim korištenjem programa, kvarom računala ili gubitkom podataka." & vbCrLf & vbCrLf &
                "5. Prihvaćanjem korisnik potvrđuje da je uvjete pročitao i da ih prihvaća. Uvjeti se ponovno prikazuju svakih 30 dana."
            ' In read-only mode the OK button is hidden and Cancel becomes the exit button, so the
            ' dialog can only return Cancel. The F-key label is changed to match.
            If var_IsSamoPregled Then
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Text = "ESC - IZLAZ"
                lab_F_options.Text = "ESC - Izlaz"
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("5604001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_RICH_TEXTBOX(txt_uvjeti)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
        Catch ex As Exception
            mod_log_ErrorFileWrite("5604002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Info_UVJETI_KORISTENJA_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    ' F5 is ignored in read-only mode, so the keyboard cannot return OK when the
                    ' OK button is hidden. Setting DialogResult on a modal form closes it.
                    If Not var_IsSamoPregled Then Me.DialogResult = DialogResult.OK
                Case Keys.Escape
                    ' Escape returns Cancel in both modes. What Cancel means depends on the mode:
                    ' rejection in acceptance mode, and a plain close in read-only mode.
                    Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("5604003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        ' This is only reachable in acceptance mode, because SetAllStaticStrings hides the button
        ' in read-only mode.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
