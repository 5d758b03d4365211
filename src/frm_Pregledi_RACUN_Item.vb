' Shows the details of a single receipt in a form. The constructor builds the designer controls,
' runs Display_GUI, then fills label, group box and button captions from shared string variables.
' A key handler maps function keys to printing and to shared calculator and calendar dialogs, and
' maps Escape to cancelling. Each method catches its own exceptions and writes them to the error
' log with its own numeric prefix, so no failure reaches the caller.
Imports System.ComponentModel
Imports Infragistics.Win.Printing
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports BarcodeLib.Barcode
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports zxing
Imports zxing.rendering


Partial Public Class frm_Pregledi_RACUN_Item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' InitializeComponent must run first because both later calls work on controls it creates. An
    ''' exception anywhere here is only logged, so the form can still open only partly set up.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Me.Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("840000" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub frm_adminPreg_DetaljiRacuna_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F7
                    StartOption_TISAK()
                Case Keys.F10
                    ' The calculator and calendar are single form instances held in mod_STARTUP,
                    ' reused on every key press. ShowDialog blocks this form until the user closes
                    ' them.
                    mod_STARTUP.memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    mod_STARTUP.memFrm_Calendar.ShowDialog()
                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog hides it and returns
                    ' Cancel to the code that opened it.
                    DialogResult = Windows.Forms.DialogResult.Cancel

                Case Keys.F8

                Case Keys.F9

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("840003" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The caption text comes from string variables declared outside this class, so the shown
    ''' language follows whatever they hold when the form is built. Labels are paired with captions
    ''' by number, not in sequence, and several strings are used for more than one label.
    ''' </summary>
    Sub SetAllStaticStrings()
        Try
            Me.Text = str_frm_adminPreg_DetaljiRacuna_Caption

            lbl_stat1.Text = str_PT_BROJ
            lbl_stat2.Text = str_PT_DJELATNIK
            lbl_stat3.Text = str_PT_VRIJEME
            lbl_stat4.Text = str_PT_VRSTA_PLACANJA
            lbl_stat5.Text = str_PT_POSTOTAK_POPUSTA
            lbl_stat6.Text = str_PT_IZNOS_BEZ_POPUSTA
            lbl_stat8.Text = str_PT_PDV
            lbl_stat9.Text = str_PT_IZNOS
            lbl_stat10.Text = str_PT_TVRTKA
            lbl_stat11.Text = str_PT_OSOBA
            lbl_stat15.Text = str_PT_NAPOMENA
            lbl_stat16.Text = str_PT_KASA
            lbl_stat19.Text = str_PT_OZN_POSL_PROSTORA
            lbl_stat20.Text = str_PT_OZN_NAP_UREDAJA
            lbl_stat21.Text = str_PT_BR_PARAGON_RACUNA
            lbl_stat22.Text = str_PT_RACUN_POVEZNICA
            lbl_stat35.Text = str_PT_NADNEVAK
            lbl_stat23.Text = str_PT_UUID

            lbl_stat33.Text = str_PT_NADNEVAK_ISPORUKE
            lbl_stat17.Text = str_PT_VRIJEME_SLANJA
            lbl_stat18.Text = str_PT_VRIJEME_OBRADE

            lbl_stat24.Text = str_PT_ZASTITNI_KOD
            lbl_stat25.Text = str_PT_JIR
            lbl_stat28.Text = str_PT_NAK_DOS
            lbl_stat26.Text = str_PT_STORNO
            lbl_stat27.Text = str_PT_VRSTA_PLACANJA
            lbl_stat29.Text = str_PT_PLACANJE_1
            lbl_stat30.Text = str_PT_PLACANJE_2
            lbl_stat31.Text = str_PT_PLACANJE_3
            lbl_stat32.Text = str_PT_POV_NAK

            'napojnica
            lbl_stat35.Text = str_PT_NADNEVAK
            lbl_stat36.Text = str_PT_VRIJEME_OBRADE
            lbl_stat37.Text = str_PT_UUID
            lbl_stat38.Text = str_PT_PLACANJE_NAPOJNICE
            lbl_stat39.Text = str_PT_IZNOS_NAPOJNICE
            lbl_stat40.Text = str_PT_NAK_DOS
            lbl_stat41.Text = str_PT_PLACANJE
            lbl_stat42.Text = str_PT_FISKALIZIRANO
            lbl_stat43.Text = str_PT_VRIJEME_SLANJA
            lbl_stat44.Text = str_PT_E_RACUN_IDENTIFIKATOR
            lbl_stat45.Text = str_PT_E_RACUN_POSREDNIK
            lbl_stat46.Text = str_PT_TIP_FISKALIZACIJE

            lbl_stat47.Text = str_PT_NADNEVAK_DOSPIJECA


            ' The group box captions are set separately from the labels inside them.
            gbox_fiskalizacija.Text = str_frm_adminPreg_DetaljiRacuna_Gbox_Fiskalizacija
            gbox_napojnica.Text = str_frm_adminPreg_DetaljiRacuna_Gbox_Napojnica
            lab_F_options.Text = str_frm_adminPreg_DetaljiRacuna_Foptions
            UltraButton_Tisak.Text = str_Btn_ISPIS_RACUNA

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("840005" + vbNewLine + ex.ToString)
        End Try
    End Sub


End Class
