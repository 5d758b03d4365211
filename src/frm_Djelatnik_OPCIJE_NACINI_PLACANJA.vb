' A modal picker that lists payment types from a table supplied by the caller and returns the
' chosen grid row, plus two flags for the kind of pick: plain, company R1 or person R1. The
' constructor styles the controls and picks one of two layouts. In PC mode the grid fills the form
' and the F-option labels show; otherwise four buttons show. The caller must bind data with
' SetDataAndDisplay before the form loads, because Load selects row 0. Buttons and keys all follow
' the same path: set both flags, store the active row, close with OK.
Option Explicit On
Imports System.Windows.Forms

Public Class frm_Djelatnik_OPCIJE_NACINI_PLACANJA

    ''' <summary>
    ''' The row the user picked. Load resets it to Nothing and only an OK path sets it again, so
    ''' after Cancel it stays Nothing.
    ''' </summary>
    Public PaymentTypeRow As Infragistics.Win.UltraWinGrid.UltraGridRow
    ''' <summary>
    ''' True only after a company R1 pick (its button or F8). Every OK path sets both flags, so at
    ''' most one of them is ever True.
    ''' </summary>
    Public Var_R1_TVRTKA_included As Boolean = False
    Public Var_R1_OSOBA_included As Boolean = False

    ''' <summary>
    ''' The caller's table as passed in. The grid binds to CurrentDView, so the view's filter and
    ''' sort never change the rows of this table.
    ''' </summary>
    Public CurrentDTable As DataTable
    Public CurrentDView As DataView

    Public Sub New()
        InitializeComponent()
        Call Display_GUI()
        Call SetAllStaticStrings()
    End Sub

    Private Sub frm_PaymentType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Clears any earlier pick, so a form that closes without a selection does not hand
            ' back an old row.
            PaymentTypeRow = Nothing
            'selektiram prvi zapis
            UltraGrid_PaymentType.Rows(0).Selected = True
            UltraGrid_PaymentType.Rows(0).Activate()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("626000" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Me.Text = str_frmPaymentTypeInfo_Caption
        Me.lab_F_options_1.Text = str_frmPaymentTypeInfo_FOption_1
        Me.lab_F_options_2.Text = str_frmPaymentTypeInfo_FOption_2
        Me.lab_F_options_3.Text = str_frmPaymentTypeInfo_FOption_3
        Me.lab_F_options_4.Text = str_frmPaymentTypeInfo_FOption_4
        Me.UltraButton_Odaberi.Text = str_Btn_ODABERI
        Me.UltraButton_Odaberi_R1_TVRTKA.Text = str_Btn_ODABERI_R1_TVRTKA
        Me.UltraButton_Odaberi_R1_OSOBA.Text = str_Btn_ODABERI_R1_OSOBA
    End Sub

    ''' <summary>
    ''' Has to run before the form is shown. Load depends on the grid already having rows, and the
    ''' height set here is based on how many rows pass the filter.
    ''' </summary>
    Sub SetDataAndDisplay(ByVal PayTypeDTable As DataTable)
        Try
            'setup data
            CurrentDTable = PayTypeDTable

            'setup dataview
            CurrentDView = New DataView(CurrentDTable)
            'inicijalni filter
            CurrentDView.RowFilter =
            "np_name <> 'OSTALO'"
            ' Ascending sort on np_sort, so the grid shows rows in that column's order rather than
            ' in the table's order.
            CurrentDView.Sort = "np_sort"

            'bind data
            Me.UltraGrid_PaymentType.DataSource = CurrentDView

            'promjeni velicinu forme ovisno o broju redova
            Dim GridRowCount As Integer = Me.UltraGrid_PaymentType.Rows.Count
            ' Each row after filtering adds 44 pixels to a fixed base. The base is 130 in PC mode,
            ' where no buttons show, and 290 otherwise. With 5 visible rows the form is 130 + 220
            ' = 350 high in PC mode and 290 + 220 = 510 otherwise.
            If mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = mod_CONSTANTS.Enum_PROGRAM_TYPE.PC Then
                Me.Height = 130 + (GridRowCount * 44)
            Else
                Me.Height = 290 + (GridRowCount * 44)
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("626002" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            'all forms
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            'set forms labels F options
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_3)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_4)

            'set multirow table
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_PaymentType)

            'set_ultra_buttons   
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Odaberi)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Odaberi_R1_TVRTKA)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Odaberi_R1_OSOBA)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' In PC mode the grid takes the whole form and selection is keyboard only. The buttons
            ' are hidden, and the four labels take their place.
            If mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = mod_CONSTANTS.Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_PaymentType.Dock = DockStyle.Fill

                Me.UltraButton_Odaberi.Visible = False
                Me.UltraButton_Odaberi_R1_TVRTKA.Visible = False
                Me.UltraButton_Odaberi_R1_OSOBA.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
                Me.lab_F_options_3.Visible = True
                Me.lab_F_options_4.Visible = True

            Else
                Me.UltraButton_Odaberi.Visible = True
                Me.UltraButton_Odaberi_R1_TVRTKA.Visible = True
                Me.UltraButton_Odaberi_R1_OSOBA.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
                Me.lab_F_options_3.Visible = False
                Me.lab_F_options_4.Visible = False

            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56457824522" &
                                       vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Odaberi_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Odaberi.Click
        Try
            'procitaj odabrani red
            If Not (Me.UltraGrid_PaymentType.ActiveRow Is Nothing) Then
                ' Both flags are cleared on purpose, so a plain selection never carries an R1 flag
                ' from an earlier pick on the same form instance.
                Var_R1_TVRTKA_included = False
                Var_R1_OSOBA_included = False

                PaymentTypeRow = Me.UltraGrid_PaymentType.ActiveRow
                ' On a modal form, setting DialogResult closes it and returns OK to the ShowDialog
                ' caller. Nothing happens if no row is active.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("626782" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Odaberi_R1_TVRTKA_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Odaberi_R1_TVRTKA.Click
        Try
            'procitaj odabrani red
            If Not (Me.UltraGrid_PaymentType.ActiveRow Is Nothing) Then
                ' Company R1 variant. It must match the F8 branch in KeyDown so that the button
                ' and the key give the same result.
                Var_R1_TVRTKA_included = True
                Var_R1_OSOBA_included = False

                PaymentTypeRow = Me.UltraGrid_PaymentType.ActiveRow
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("626783" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Odaberi_R1_OSOBA_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Odaberi_R1_OSOBA.Click
        Try
            'procitaj odabrani red
            If Not (Me.UltraGrid_PaymentType.ActiveRow Is Nothing) Then
                ' Person R1 variant. It must match the F11 branch in KeyDown.
                Var_R1_TVRTKA_included = False
                Var_R1_OSOBA_included = True

                PaymentTypeRow = Me.UltraGrid_PaymentType.ActiveRow
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7854655686" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes with Cancel and leaves PaymentTypeRow and both flags as they were.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            'ESC
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("626784" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_PaymentType_KeyDown(sender As Object, e As KeyEventArgs) Handles UltraGrid_PaymentType.KeyDown
        Try
            ' Keyboard versions of the buttons, which PC mode hides. Enter is a plain pick, F8 is
            ' company R1, F11 is person R1 and Escape cancels. A pick key does nothing when no row
            ' is active.
            Select Case e.KeyCode
                Case Keys.Enter
                    If Not (Me.UltraGrid_PaymentType.ActiveRow Is Nothing) Then
                        Var_R1_TVRTKA_included = False
                        Var_R1_OSOBA_included = False

                        PaymentTypeRow = Me.UltraGrid_PaymentType.ActiveRow
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If

                Case Keys.F8
                    If Not (Me.UltraGrid_PaymentType.ActiveRow Is Nothing) Then
                        Var_R1_TVRTKA_included = True
                        Var_R1_OSOBA_included = False

                        PaymentTypeRow = Me.UltraGrid_PaymentType.ActiveRow
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If

                Case Keys.F11
                    If Not (Me.UltraGrid_PaymentType.ActiveRow Is Nothing) Then
                        Var_R1_TVRTKA_included = False
                        Var_R1_OSOBA_included = True

                        PaymentTypeRow = Me.UltraGrid_PaymentType.ActiveRow
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If

                Case Keys.F10
                    ' Opens the calculator modally on top of this dialog. The picker stays open
                    ' and its current selection is unchanged.
                    Call memFrm_Calculator.ShowDialog()

                Case Keys.Delete
                    ' markiraj key - zbog prelaza na drugi grid kad se dode do kraja ovog grida
                    e.Handled = True

                Case Keys.Escape
                    'ESC
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("626003" _
                                       & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_PaymentType_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_PaymentType.AfterRowActivate
        ' Keeps the selection highlight on whatever row is active, so the highlighted row is
        ' always the one a pick would return. If ActiveRow is Nothing, the resulting exception is
        ' swallowed without logging.
        Try
            ' ako je selekcija 0 redova
            Me.UltraGrid_PaymentType.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ' ************************************************************************************
    ' KONTROLNICA setup inicijalni layout
    ' ************************************************************************************
    Private Sub UltraGrid_PaymentType_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_PaymentType.InitializeLayout
        ' Hides every column and makes every column read-only first. Then only np_name is shown,
        ' 160 wide and left-aligned, so the grid reads as a plain list of names. Errors here are
        ' swallowed without logging.
        Try
            ' invisible and no edit columns
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_PaymentType)

            ' Hiding the band header and the column headers together leaves only the data rows
            ' visible.
            Me.UltraGrid_PaymentType.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_PaymentType.DisplayLayout.Bands(0).ColHeadersVisible = False

            ' prikazivanje kolona 
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_PaymentType,
                                    "np_name", "", "", 160, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

        Catch ex As Exception
        End Try
    End Sub

End Class
