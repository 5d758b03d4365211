''' <summary>
''' A dialog that shows a payment-method report, held in a cls_izvj_Fin_VRSTE_PLACANJA object, as a
''' grid with the period and grand total above it, and can export that grid to an .xls file. The
''' constructor only styles the controls. The caller must then call SetData before the grid, the
''' labels or the export have any data, because CurObj is assigned only there. Escape closes the
''' dialog with OK and the Cancel button closes it with Cancel. Every handler catches its exceptions
''' and shows them in an error message box instead of passing them on.
''' </summary>
Public Class frm_Custom_CALVATEC_FinIzvj_PoPlacanjima
    ''' <summary>
    ''' Set only by SetData. StartOption_EXCEL reads its start and end days to build the export file
    ''' name.
    ''' </summary>
    Private CurObj As cls_izvj_Fin_VRSTE_PLACANJA

    Public Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()
            ' Display_GUI styles controls that exist only after InitializeComponent, so it must
            ' run second. If either call throws, the error is shown and construction still
            ' finishes.
            Call Display_GUI()

        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub frm_Custom_CALVATEC_FinIzvj_PoPlacanjima_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown


        Try

            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult closes a form opened with ShowDialog. Escape returns
                    ' OK, while the Cancel button returns Cancel.
                    Me.DialogResult = DialogResult.OK

            End Select

        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try

    End Sub

    Public Sub SetData(ByVal in_Obj As cls_izvj_Fin_VRSTE_PLACANJA)
        Try

            CurObj = in_Obj
            ' Binding the table makes the grid raise InitializeLayout, which hides every column
            ' except np_name and TOTAL.
            UltraGrid_Main.DataSource = CurObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable
            ' Both days are printed as day.month.year, joined by " - " after the localized period
            ' caption.
            lbl_Period.Text = str_ZA_PERIOD & " " & CurObj.SelectedDay_Start.ToString("dd.MM.yyyy") & " - " & CurObj.SelectedDay_End.ToString("dd.MM.yyyy")
            ' The format groups thousands and forces two decimals using the current culture's
            ' separators, so 1234567.5 shows as 1,234,567.50 under en-US.
            lbl_ukupno.Text = in_Obj.tot_TOTAL.ToString("####,##0.00")

        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try

    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Period)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_ukupno)

            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_EXCEL)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try

    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Activating a row also selects it, so the current row is highlighted.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Starting from all columns hidden and read-only means any extra column in the bound
            ' table stays invisible. Only the two columns configured below are shown.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = 13

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_name", "Vrsta plaćanja", "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' "N2" shows totals with two decimals, right-aligned to match the number format of the
            ' total label.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "TOTAL", "Ukupno", "N2", 120, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            Dim btn_Clicked As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The helper receives the button's Name, so the designer names of the four navigation
            ' buttons must stay as they are.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, btn_Clicked.Name)

        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try
    End Sub

    Private Sub UltraButton_All_Click(sender As Object, e As EventArgs) Handles UltraButton_EXCEL.Click, UltraButton_Cancel.Click
        Try
            Dim btn_Clicked As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            ' The dispatch compares against the designer control names. A renamed button would
            ' silently match no Case.
            Select Case btn_Clicked.Name

                Case "UltraButton_EXCEL"
                    Call StartOption_EXCEL()

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_EXCEL()
        Try
            Dim new_file_name As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim
            new_file_name = new_file_name & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim

            new_file_name = new_file_name & "_PromerPlacanja"
            ' The start and end days are added as yyyyMMdd, giving names like
            ' <store>_<device>_PromerPlacanja_<start>-<end>.xls.
            new_file_name = new_file_name & "_" & CurObj.SelectedDay_Start.ToString("yyyyMMdd") & "-" & CurObj.SelectedDay_End.ToString("yyyyMMdd")
            new_file_name = new_file_name & ".xls"
            ' Trim removes only leading and trailing spaces from the configuration values, so this
            ' strips any spaces left inside the whole name.
            new_file_name = new_file_name.Replace(" ", "")


            Dim Save_file_name As String = mod_public_Select_File(new_file_name, "xls")
            ' An empty result means the user cancelled the file choice, and nothing is exported.
            If Save_file_name = "" Then Exit Sub

            Call ExcelExporterObj.mod_excel_SAVE(UltraGrid_Main, Save_file_name, "BLUE POS SHEET", new_file_name)

            ' The print configuration decides whether to offer to open the new file or just to
            ' report where it was saved.
            If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS = True Then

                Dim MsgForm As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & Save_file_name & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
                MsgForm.ShowDialog()

                If MsgForm.DialogResult = DialogResult.OK Then
                    ' This nested Try keeps a failure to open the file from being reported by the
                    ' outer handler, since the export itself already succeeded.
                    Try
                        Diagnostics.Process.Start(Save_file_name)
                    Catch ex As Exception
                        Dim MsgForm2 As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
                        MsgForm2.ShowDialog()
                    End Try
                End If

            Else
                Dim MsgForm As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & Save_file_name & ".", Enum_MessageBox.MSG_INFO)
                MsgForm.ShowDialog()
            End If


        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
        End Try
    End Sub


End Class
