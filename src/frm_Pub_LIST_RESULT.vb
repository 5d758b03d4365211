' A list dialog shows a DataTable in an Infragistics grid, with a headline, a description and a
' row count, and returns OK or Cancel through DialogResult. The constructor stores the OK and
' error flags first, because the styling and caption routines it then calls both branch on them.
' The caller then passes a list kind and a table to SetData. Binding the table raises the grid's
' InitializeLayout event, which reads the stored list kind to choose which columns to show and how
' to caption them. Each handler logs any exception with its own numeric code and does not rethrow
' it.
Imports Infragistics.Win

Public Class frm_Pub_LIST_RESULT

    '-----------------------------
    'LOCAL VARIABELS AND CONSTANTS
    '-----------------------------
    Dim enum_InfoList As Enum_InfoWithList

    '---------------
    'EXPOSED VARIABELS AND CONSTANTS
    '---------------
    Public isFormWithOK As Boolean
    ''' <summary>
    ''' The table last passed to SetData; the grid is bound directly to this same object.
    ''' </summary>
    Public Var_Current_DTable As DataTable
    ''' <summary>
    ''' Chooses error styling for both labels, but it is read only inside Display_GUI during
    ''' construction, so changing it afterwards does not restyle anything.
    ''' </summary>
    Public Is_Error_Form As Boolean

#Region "CONSTRUCTOR"

    '<summary>
    'This will set the current list of items, the first parameter is a flag
    'that shows if this list is informative or you continue ... To show if we want
    'one option or just simple list.
    '</summary>
    Public Sub New(ByVal FormWithOK As Boolean, ByVal GridFont As Integer, ByVal In_Is_Error_Form As Boolean)
        ' An exception anywhere in construction is logged and swallowed, so the caller can still
        ' receive a form that is only partly set up.
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            isFormWithOK = FormWithOK
            ' Both flags must be assigned before Display_GUI and SetAllStaticStrings run, since
            ' each of them branches on these values.
            Is_Error_Form = In_Is_Error_Form

            '------------MY CODE HERE--------------------

            'Set grid font
            Me.UltraGrid_Main.Font = New Font("Tahoma", GridFont, FontStyle.Regular)
            'Set all controls
            Display_GUI()
            'Set All required static strings
            SetAllStaticStrings()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes a form shown modally. Escape always cancels, while F9 confirms
    ''' only on a form built with OK; on other forms F9 is ignored.
    ''' </summary>
    Private Sub frm_Pub_LIST_RESULT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                Case Keys.F9
                    If isFormWithOK Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If

            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' enum_InfoList has to be stored before DataSource is assigned, because binding raises
    ''' InitializeLayout, which picks the column layout from it. If in_DTable is Nothing, the row
    ''' count below throws, and the exception is caught and logged.
    ''' </summary>
    Public Sub SetData(ByVal CurUse As Enum_InfoWithList, ByVal in_DTable As DataTable, ByVal MainText As String, ByVal DescriptionText As String)
        Try

            enum_InfoList = CurUse
            '---------------
            Me.lbl_main.Text = MainText
            Me.lbl_description.Text = DescriptionText

            Var_Current_DTable = in_DTable

            Me.UltraGrid_Main.DataSource = Var_Current_DTable
            ' The grid caption is the header text, a space, then the row count; for a table of 12
            ' rows it ends in " 12".
            Me.UltraGrid_Main.Text = str_frm_ResultInList_HeaderText & " " & in_DTable.Rows.Count

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' With OK the hint label advertises both continue and exit; without OK it advertises exit
    ''' only.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frm_ResultInList_Caption
            'Check if we need option buttons
            If isFormWithOK Then
                Me.lab_F_options.Text = str_frm_ResultInList_Foptions_CONTINUE_EXIT
            Else
                Me.lab_F_options.Text = str_frm_ResultInList_Foptions_EXIT
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin colour and label styles, then picks one of two control layouts according to
    ''' the program type in the licence configuration.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '---------------
            If Is_Error_Form = True Then
                Call SET_GUI_FORMS_LABEL_ERROR(Me.lbl_main)
                Call SET_GUI_FORMS_LABEL_ERROR(Me.lbl_description)
            Else
                Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
                Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)
            End If

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)

            '---------------
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            '---------------
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' On PC the grid fills the form, every on-screen button is hidden and the function key
            ' hint is shown; otherwise the cancel and four navigation buttons are shown and the
            ' hint is hidden.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'F_OPTIONS VISIBLE TRUE
                '---------------
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.lab_F_options.Visible = True
            Else
                'F_OPTIONS VISIBLE FALSE
                '---------------
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.lab_F_options.Visible = False
                ' The OK button is only ever hidden here, never shown, so when OK is allowed it
                ' keeps the visibility set in the designer.
                If isFormWithOK = False Then
                    Me.UltraButton_OK.Visible = False
                End If
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322005" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "ULTRA GRID EVENTS"

    ''' <summary>
    ''' Keeps the selected row in step with the active row. If there is no active row, the exception
    ''' is logged.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is hidden and made read-only first, then the case for the current list kind
    ''' reveals and captions its own columns. A list kind with no case below therefore gets no
    ''' visible columns from this handler.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            'Make all of the cols not visible
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            'First of all we will set the visibility of the original table
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            ' The band caption is hidden, while column captions remain visible.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True


            '---------------------------------------------------------------------------
            'MODIFY GRID DEPENDING ON THE KIND OF LIST
            '---------------------------------------------------------------------------
            Select Case enum_InfoList
                ' Two header lines make room for the new price caption, which is split across them
                ' with a line break.
                Case Enum_InfoWithList.ARTIKLI_SA_MPC23_GRESKAMA_PRIMKA

                    'Set the headers number of lines
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

                    'SET APPEARANCES
                    '----------------------------------------
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_frm_ResultInList_NazivArtikla, "N2", 150, HAlign.Left, HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_2", str_frm_ResultInList_MPC_2, "N2", 70, HAlign.Right, HAlign.Right, 1)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_3", str_frm_ResultInList_MPC_3, "N2", 70, HAlign.Right, HAlign.Right, 2)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_mpc", str_frm_ResultInList_MPC_NOVA_1 & vbCrLf & str_frm_ResultInList_MPC_NOVA_2, "N2", 80, HAlign.Right, HAlign.Right, 3)

                ' Shows the same four columns as the case above, but keeps the default header
                ' height, so the two parts of the new price caption are joined with a space.
                Case Enum_InfoWithList.ARTIKLI_SA_MPC23_GRESKAMA_CJENIK
                    'SET APPEARANCES
                    '----------------------------------------
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_frm_ResultInList_NazivArtikla, "N2", 150, HAlign.Left, HAlign.Left, 0)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_2", str_frm_ResultInList_MPC_2, "N2", 70, HAlign.Right, HAlign.Right, 1)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_3", str_frm_ResultInList_MPC_3, "N2", 70, HAlign.Right, HAlign.Right, 2)
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_mpc", str_frm_ResultInList_MPC_NOVA_1 & " " & str_frm_ResultInList_MPC_NOVA_2, "N2", 80, HAlign.Right, HAlign.Right, 3)

                ' Nine columns: the name, old and new VPC and MPC prices, stock quantity, and
                ' three charge totals (VPC, PDV, MPC).
                Case Enum_InfoWithList.ARTIKLI_ZA_ZPC

                    'Smaller font for the many columns
                    Me.UltraGrid_Main.Font = New Font("Tahoma", 8, FontStyle.Regular)

                    'Set the headers number of lines
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2


                    '----------------------------------------
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_frm_ResultInList_NazivArtikla, "N2", 170, HAlign.Left, HAlign.Left, 0)

                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_vpc", str_frm_ResultInList_VPC_STARA_1 & vbCrLf & str_frm_ResultInList_VPC_STARA_2, "N2", 70, HAlign.Right, HAlign.Right, 1)

                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_mpc", str_frm_ResultInList_MPC_STARA_1 & vbCrLf & str_frm_ResultInList_MPC_STARA_2, "N2", 70, HAlign.Right, HAlign.Right, 2)


                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_vpc", str_frm_ResultInList_VPC_NOVA_1 & vbCrLf & str_frm_ResultInList_VPC_NOVA_2, "N2", 80, HAlign.Right, HAlign.Right, 3)

                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_mpc", str_frm_ResultInList_MPC_NOVA_1 & vbCrLf & str_frm_ResultInList_MPC_NOVA_2, "N2", 80, HAlign.Right, HAlign.Right, 4)
                    '----------------------------------------

                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_kolicina_skladiste", str_frm_ResultInList_KOL_SKLADISTE_1 & vbCrLf & str_frm_ResultInList_KOL_SKLADISTE_2, "N3", 80, HAlign.Right, HAlign.Right, 5)

                    ' The stock quantity column above uses N3 and every other column N2, so
                    ' quantities show three decimals and money columns two.
                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_vpc", str_frm_ResultInList_MPC_ZADUZENJE_VPC_1 & vbCrLf & str_frm_ResultInList_MPC_ZADUZENJE_VPC_2, "N2", 80, HAlign.Right, HAlign.Right, 6)

                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_pdv", str_frm_ResultInList_MPC_ZADUZENJE_PDV_1 & vbCrLf & str_frm_ResultInList_MPC_ZADUZENJE_PDV_2, "N2", 80, HAlign.Right, HAlign.Right, 7)

                    Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_mpc", str_frm_ResultInList_MPC_ZADUZENJE_MPC_1 & vbCrLf & str_frm_ResultInList_MPC_ZADUZENJE_MPC_2, "N2", 80, HAlign.Right, HAlign.Right, 8)

            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322007" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "ULTRA GRID NavigationButtons"

    ''' <summary>
    ''' One handler serves all four navigation buttons and passes the clicked button's Name to the
    ''' helper, so renaming any of these controls changes the value the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            Dim Btn As Infragistics.Win.Misc.UltraButton
            Btn = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, Btn.Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322008" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region "BUTTONS"

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Cancel works the same way as Escape in the KeyDown handler.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            ' This does not check isFormWithOK; it relies on Display_GUI having hidden the button
            ' when OK is not allowed.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("9322129" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
