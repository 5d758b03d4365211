' Shows a read-only grid of the rows held by a cls_sklad_SERVIS_Auto_ZPC object and starts their
' processing through a progress dialog. The caller constructs the form, which styles and labels
' it, and must then call SetData before the user can trigger generation with F5 or the create
' button. Generation works on CurObj, so SetData has to run first; without it the access to CurObj
' throws and the error is shown in a message box. The outcome is reported through DialogResult:
' Retry after a run without an error, Cancel on Escape or the cancel button. Each handler logs its
' exceptions under its own numeric code.
Imports Infragistics.Win
Public Class frm_Skladiste_Servis_AUTO_ZPC

    Public CurObj As cls_sklad_SERVIS_Auto_ZPC

    Sub New()
        Try

            InitializeComponent()
            ' Display_GUI and SetAllStaticStrings run after InitializeComponent because they style
            ' and label the controls it creates.
            Me.Display_GUI()
            Me.SetAllStaticStrings()
            ' With the toolbar setting on, the form keeps a fixed single border; otherwise it has
            ' no border at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106500" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_Auto_Generiranje_ZPC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' F5 runs the same path as the create button, so keyboard and touch users reach one
            ' shared routine.
            If e.KeyCode = Keys.F5 Then
                Call StartOption_GENERIRANJE_ZPC_DOKUMENATA()
            ElseIf e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a modally shown form closes it, so Escape returns Cancel
                ' to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106501" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "Labels WORK"
    ''' <summary>
    ''' Every visible caption comes from the module-level string variables, so the form's texts
    ''' change by changing those strings rather than the designer.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_Sklad_AutoZPC_MainLabel
            lbl_main.Text = frm_Sklad_AutoZPC_MainLabel
            lbl_description_1.Text = frm_Sklad_AutoZPC_Description_1
            lbl_description_2.Text = frm_Sklad_AutoZPC_Description_2
            lab_F_options.Text = frm_Sklad_AutoZPC_Foption
            UltraButton_Auto_ZPC.Text = str_Btn_KREIRANJE_ZPC_DOKUMENATA

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106502" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' postavlja kolekcije za filtriranje i data source za grid
    ''' </summary>
    ''' <param name="InObj"></param>
    ''' <remarks></remarks>
    Public Sub SetData(ByVal InObj As cls_sklad_SERVIS_Auto_ZPC)
        Try
            ' CurObj is kept for StartOption_GENERIRANJE_ZPC_DOKUMENATA, which hands the same
            ' object to the progress dialog.
            Me.CurObj = InObj
            'setiraj labelu sa brojem artikala u ovoj sifrarnici
            lbl_nr.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & CStr(CurObj.Result_DView_FULL.Count)
            'grid view
            UltraGrid_Main.DataSource = CurObj.Result_DView_FULL

            ' Runs after the data source is bound, so the selection lands on the last of the newly
            ' loaded rows.
            Call mod_ultra_grid_SelectRow_Last(UltraGrid_Main)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106503" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


#Region "GUI WORK"
    Private Sub Display_GUI()
        Try
            '-----------------------------------------------------------------
            'BACKCOLOR
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'GUI - GRID
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_description_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_SORTBY(lbl_description_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_nr)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            'GUI - BOTTOM BUTTONS
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Auto_ZPC)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            'GUI - NAVIGATION
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            ' On the PC program type the grid fills the form and the touch panels and buttons are
            ' hidden, leaving F5 and Escape as the controls, which the F-options label then lists.
            ' In the other branch the two panels are not touched and keep their designer
            ' visibility.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
                UltraButton_Auto_ZPC.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                lab_F_options.Visible = True
            Else
                UltraButton_Auto_ZPC.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106504" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim NumButtonHeight As Integer = 4
            Dim PanelHeight As Integer = Panel_Buttons_UpDown.Height
            ' The four navigation buttons share the panel height minus three gaps. For example, a
            ' height of 400 with a gap of 5 gives (400 - 15) / 4 = 96.25, which CInt rounds to 96.
            ' CInt uses banker's rounding, so a value of 96.5 would also give 96.
            Dim ButtonHeight As Integer = CInt((PanelHeight - ((NumButtonHeight - 1) * var_RazmakIzmedjuBotuna)) / NumButtonHeight)
            'height
            UltraButton_page_up.Height = ButtonHeight
            UltraButton_up.Height = ButtonHeight
            UltraButton_down.Height = ButtonHeight
            UltraButton_page_down.Height = ButtonHeight
            'location
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            ' Each button starts one button height plus one gap below the previous one. With the
            ' example values they start at 0, 101, 202 and 303.
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, ButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * ButtonHeight) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * ButtonHeight) + (3 * var_RazmakIzmedjuBotuna))
            ' The last button is stretched to the panel's bottom edge so rounding leaves no gap.
            ' In the example it gets 400 - 303 = 97 instead of 96.
            UltraButton_page_down.Height = PanelHeight - UltraButton_page_down.Location.Y
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106505" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Marks the activated row as selected, so the highlight follows keyboard and button
            ' navigation. If there is no active row, the resulting exception is only logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106506" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            'konfiguriram kolone grida i zadajem da se ne mogu editirati
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            'GRID - GUI
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines are needed because most captions below join two strings with
            ' vbNewLine, such as old or new together with the price type.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Override.RowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.CaptionAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            '-------------------------------------------------------------------------------
            '             SETIRANJE PROPERTYJA SVAKE KOLONE
            '-------------------------------------------------------------------------------
            '--------------------
            'PROPERTYES
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcz_nadnevak", str_GridHeader_NADNEVAK, "dd.MM.yyyy HH:mm", 80, HAlign.Left, HAlign.Left, 0)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 110, HAlign.Left, HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_vpc", str_GridHeader_STARA & vbNewLine & str_GridHeader_VPC, "N2", 60, HAlign.Right, HAlign.Right, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_old_name", str_GridHeader_STARA & vbNewLine & str_GridHeader_PDV_GRUPA, "", 60, HAlign.Right, HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_mpc", str_GridHeader_STARA & vbNewLine & str_GridHeader_MPC, "N2", 60, HAlign.Right, HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_vpc", str_GridHeader_NOVA & vbNewLine & str_GridHeader_VPC, "N2", 60, HAlign.Right, HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_new_name", str_GridHeader_NOVA & vbNewLine & str_GridHeader_PDV_GRUPA, "", 60, HAlign.Right, HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_mpc", str_GridHeader_NOVA & vbNewLine & str_GridHeader_MPC, "N2", 60, HAlign.Right, HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_kolicina_skladiste", str_GridHeader_KOLICINA, "N2", 60, HAlign.Right, HAlign.Right, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_vpc", str_GridHeader_ZADUZENJE & vbNewLine & str_GridHeader_VPC, "N2", 70, HAlign.Right, HAlign.Right, 9)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_pdv", str_GridHeader_ZADUZENJE & vbNewLine & str_GridHeader_PDV, "N2", 60, HAlign.Right, HAlign.Right, 10)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_mpc", str_GridHeader_ZADUZENJE & vbNewLine & str_GridHeader_MPC, "N2", 70, HAlign.Right, HAlign.Right, 11)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "add_DESCRIPTION", str_GridHeader_OPIS, "", 70, HAlign.Right, HAlign.Right, 12)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106507" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            Dim ClickedBTN As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The helper is given the button's Name, so renaming any of the four navigation
            ' buttons changes what the helper receives.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, ClickedBTN.Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106508" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Auto_ZPC_Click(sender As Object, e As System.EventArgs) Handles UltraButton_Auto_ZPC.Click
        Try
            Call StartOption_GENERIRANJE_ZPC_DOKUMENATA()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106509" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("4106510" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs in three steps, and each step can stop the run: a check for rows, a confirmation
    ''' question, and then the progress dialog that does the work.
    ''' </summary>
    Sub StartOption_GENERIRANJE_ZPC_DOKUMENATA()
        Try
            '----------------------------------------
            'Provjeravam da li uopce ima zapisa nakon narezivanja / punjenja viewa
            If CurObj.Result_DTable_AUTO_ZPC.Rows.Count = 0 Then
                Dim ObjBox As New frm_Pub_MESSAGEBOX(frm_Sklad_AutoZPC_MsgBox_Error_NemaStavkiZaZPC, Enum_MessageBox.MSG_ERROR)
                ObjBox.ShowDialog()
                Exit Sub
            End If
            '----------------------------------------
            'prikazi msgbox pitanje
            Dim MSG_QESTION As New frm_Pub_MESSAGEBOX(frm_Sklad_AutoZPC_MsgBox_Ask, Enum_MessageBox.MSG_QUESTION)
            MSG_QESTION.ShowDialog()
            ' Any answer other than OK ends the routine, so closing the question box counts as a
            ' refusal.
            If MSG_QESTION.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            '----------------------------
            'start operacije
            Dim Obj_Wait As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.ZPC_AUTO, var_DatabaseObject, str_UC_Admin_WaitMsg_ZPC_AUTO, CurObj)
            Obj_Wait.ShowDialog()
            ' Repaints the form and pumps pending messages after the modal wait dialog closes, so
            ' the area it covered is redrawn before any further dialog appears.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()
            'Obavjesti korisnika. Ako je error prikazi mu, ako nije ugasi form
            If Obj_Wait.Var_ErrorDescription = "" Then
                'zatvori formu i napravi refresh parent forme
                Me.DialogResult = Windows.Forms.DialogResult.Retry
            Else
                'prikaz descriptiona
                Dim ObjBox As New frm_Pub_MESSAGEBOX(Obj_Wait.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                ObjBox.ShowDialog()
            End If
        Catch ex As Exception
            ' Unlike the other handlers, this one shows the full exception text to the user as
            ' well as writing it to the log.
            Dim ObjBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            ObjBox.ShowDialog()
            Call mod_log_ErrorFileWrite("4106511" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
