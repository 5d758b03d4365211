' Sets up a warehouse receipt item form: the constructor builds the designer controls, runs
' Display_GUI, then fills every caption from mod_LANGUAGE. A KeyDown handler maps F9, F10, F11 and
' Escape to form actions. Each routine catches its own exceptions and writes them to the error log
' under a distinct numeric code, so no failure propagates to the caller.
Imports BluePOSM.VB_Shared_functions_Store_DB
Imports BluePOSM.Store_ValueOBJ
Imports BluePOSM.VB_Shared_functions_Store_DB_v2


Partial Public Class frm_Skladiste_PRIMKA_Stavka
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first because Display_GUI and SetAllStaticStrings assign to
    ''' designer controls that do not exist until then.
    ''' </summary>
    Sub New()


        ' All three calls share one Try, so an exception in Display_GUI skips SetAllStaticStrings
        ' and only code 744000 is logged. The form is still constructed.
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Me.Display_GUI()
            Me.SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_primka_item_details_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F9
                    ' The click handler gets Nothing for sender and e, so it must not read either
                    ' argument.
                    UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' Setting DialogResult closes a form shown with ShowDialog and returns Cancel
                    ' to the caller.
                    Me.DialogResult = DialogResult.Cancel
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills titles from mod_LANGUAGE. Some labels reuse one string; for example, str_PT_PDV_GRUPA
    ''' labels three groups.
    ''' </summary>
    Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.str_frmPrimkaItem_Caption
            Me.GroupBox_Artikal.Text = mod_LANGUAGE.str_frmPrimkaItem_GBox_ARTIKAL
            Me.GroupBox_Nabava.Text = mod_LANGUAGE.str_frmPrimkaItem_GBox_NABAVA
            Me.GroupBox_Ukupno.Text = mod_LANGUAGE.str_frmPrimkaItem_GBox_UKUPNO
            Me.GroupBox_Kalkulacija.Text = mod_LANGUAGE.str_frmPrimkaItem_GBox_KALKULACIJA
            Me.GroupBox_OldPrices.Text = mod_LANGUAGE.str_frmPrimkaItem_GBox_TRENUTNE_CIJENE
            Me.GroupBox_Zaduzenja.Text = mod_LANGUAGE.str_frmPrimkaItem_GBox_ZADUZENJA


            Me.lblStat_1_1.Text = mod_LANGUAGE.str_PT_NAZIV_ARTIKLA
            Me.lblStat_1_2.Text = mod_LANGUAGE.str_PT_JMJ
            Me.lblStat_1_3.Text = mod_LANGUAGE.str_PT_GRUPA
            Me.lblStat_2_1.Text = mod_LANGUAGE.str_PT_PDV_GRUPA
            Me.lblStat_2_2.Text = mod_LANGUAGE.str_PT_KOLICINA
            Me.lblStat_2_3.Text = mod_LANGUAGE.str_PT_ZAVISNI_TROSAK
            Me.lblStat_2_4.Text = mod_LANGUAGE.str_PT_OSNOVNA_VPC
            Me.lblStat_2_5.Text = mod_LANGUAGE.str_PT_RABAT
            Me.lblStat_2_6.Text = mod_LANGUAGE.str_PT_VPC
            Me.lblStat_2_7.Text = mod_LANGUAGE.str_PT_MPC
            Me.lblStat_3_1.Text = mod_LANGUAGE.str_PT_OSNOVICA
            Me.lblStat_3_2.Text = mod_LANGUAGE.str_PT_PDV
            Me.lblStat_3_3.Text = mod_LANGUAGE.str_PT_UKUPNO
            Me.lblStat_4_1.Text = mod_LANGUAGE.str_PT_PDV_GRUPA
            Me.lblStat_4_2.Text = mod_LANGUAGE.str_PT_MARZA_UKUPNO
            Me.lblStat_4_3.Text = mod_LANGUAGE.str_PT_VPC
            Me.lblStat_4_4.Text = mod_LANGUAGE.str_PT_MPC
            Me.lblStat_4_5.Text = mod_LANGUAGE.str_PT_POV_NAK
            Me.lblStat_4_6.Text = mod_LANGUAGE.str_PT_MARZA_PO_JMJ
            ' This percent caption is a fixed literal and is not localized.
            Me.lblStat_4_7.Text = "(%)"
            Me.lblStat_5_1.Text = mod_LANGUAGE.str_PT_PDV_GRUPA
            Me.lblStat_5_2.Text = mod_LANGUAGE.str_PT_TRENUTNA_VPC
            Me.lblStat_5_3.Text = mod_LANGUAGE.str_PT_TRENUTNA_MPC
            Me.lblStat_5_5.Text = mod_LANGUAGE.str_PT_POV_NAK
            Me.lblStat_6_1.Text = mod_LANGUAGE.str_PT_VPC_ZADUZENJE
            Me.lblStat_6_2.Text = mod_LANGUAGE.str_PT_PDV_ZADUZENJE
            Me.lblStat_6_3.Text = mod_LANGUAGE.str_PT_MPC_ZADUZENJE
            Me.lblStat_6_4.Text = mod_LANGUAGE.str_PT_UK_POV_NAK
            Me.lbl_F_options_1.Text = mod_LANGUAGE.str_frmPrimkaItem_Foptions_1
            Me.lbl_F_options_2.Text = mod_LANGUAGE.str_frmPrimkaItem_Foptions_2

        Catch ex As Exception
            ' An exception stops the remaining assignments, so the later labels keep their
            ' designer text.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("744007" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
