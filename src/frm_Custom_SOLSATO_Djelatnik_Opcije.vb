''' <summary>
''' Modal options menu: clicking an allowed option button records that button's Name in Sel_Btn_Name
''' and closes the dialog with OK, so the caller can read the name after ShowDialog returns OK and
''' choose what to do. A button that has any AccessibleName set counts as not allowed: it shows a
''' timed error message and leaves the dialog open. Escape and the cancel button close the dialog
''' with Cancel. Each handler logs exceptions to the error file with its own code instead of letting
''' them propagate.
''' </summary>
Public Class frm_Custom_SOLSATO_Djelatnik_Opcije
    ''' <summary>
    ''' Set only by UltraButton_ALL_Click for an allowed button, so it stays Nothing after a cancel
    ''' or a refused click.
    ''' </summary>
    Public Sel_Btn_Name As String

    ''' <summary>
    ''' Only Escape is handled, and it cancels like the cancel button; every other key is ignored.
    ''' </summary>
    Private Sub frm_Djelatnik_Opcije_TOUCH_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Else

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9451001" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' SetAllStaticStrings runs after InitializeComponent because the buttons and label it sets do
    ''' not exist before that call.
    ''' </summary>
    Public Sub New()
        Try

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Me.SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9451000" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Most captions come from shared string fields, but the window title, lbl_main and
    ''' btn_Option_Solsato_Centrala use fixed literals.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try

            Me.Text = "PEKARA GARDETRA OPCIJE"
            Me.lbl_main.Text = "PEKARA GARDETRA OPCIJE"

            Me.btn_Option_ChangeUser.Text = str_frmUserTools_Option_SOLSATO_ChangeUser
            Me.btn_Option_DayUserFinance.Text = str_frmUserTools_Option_DayUserFinance
            Me.btn_Option_DayFinanceAccount.Text = str_frmUserTools_Option_DayFinanceAccount

            Me.btn_Option_BillDiscount.Text = str_frmUserTools_Option_SOLSATO_BillDiscount
            Me.btn_Option_Skladiste_Primke.Text = str_frmUserTools_Option_SOLSATO_Skladiste_Primke
            Me.btn_Option_ListaRacuna.Text = str_frmUserTools_Option_SOLSATO_ListaRacuna
            Me.btn_Option_Fisk_Status.Text = str_frmUserTools_Option_Fisk_Status
            Me.btn_Option_Fisk_DnevnaProdajaArtikala.Text = str_frmUserTools_Option_DnevnaProdajaArtikala
            Me.btn_Kalkulator.Text = str_frmUserTools_Option_Kalkulator
            Me.btn_Option_Skladiste_PrimkeLista.Text = str_frmUserTools_Option_SOLSATO_ListaPrimki
            Me.btn_Option_Skladiste_NarudzbeniceLista.Text = str_frmUserTools_Option_SOLSATO_ListaNarudzbenica
            Me.btn_Option_Skladiste_Narudzbenice.Text = str_frmUserTools_Option_SOLSATO_UpisNarudzbenice

            Me.btn_Option_Solsato_Centrala.Text = "PEKARA GARDETRA - CENTRALA"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9451002" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all thirteen option buttons. If the sender is not an UltraButton, CType
    ''' throws InvalidCastException, which is logged.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles btn_Kalkulator.Click, btn_Option_ListaRacuna.Click, btn_Option_Skladiste_Narudzbenice.Click, btn_Option_Skladiste_NarudzbeniceLista.Click, btn_Option_Fisk_DnevnaProdajaArtikala.Click, btn_Option_Fisk_Status.Click, btn_Option_DayUserFinance.Click, btn_Option_DayFinanceAccount.Click, btn_Option_ChangeUser.Click, btn_Option_Skladiste_PrimkeLista.Click, btn_Option_Skladiste_Primke.Click, btn_Option_Solsato_Centrala.Click, btn_Option_BillDiscount.Click
        Try
            Dim Btn As Infragistics.Win.Misc.UltraButton

            Btn = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Any AccessibleName other than Nothing, even an empty string, refuses the option.
            ' Using disposes the message form, and this dialog stays open.
            If Not (Btn.AccessibleName Is Nothing) Then
                Using frm_cancel As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
                    frm_cancel.ShowDialog()
                End Using
            Else
                ' The name is stored before DialogResult is set, so it is already filled in when
                ' the caller sees OK.
                Sel_Btn_Name = Btn.Name
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9451008" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sel_Btn_Name is left unchanged here.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9451005" + ControlChars.NewLine + ex.ToString)
        End Try
    End Sub

End Class
