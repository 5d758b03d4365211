' Shows a small modal pick list in an Infragistics grid and hands the chosen row back to the
' caller. The caller sets enum_CurFormSelectListSmall, calls SetData with a DataTable and shows
' the form. Binding the table runs the layout and row-initialization handlers. Those read the enum
' to decide which single column is visible and, for one list kind, which rows are hidden. SetData
' also sizes the form to fit the rows. Enter, or a click on a row, stores the active row in
' sel_SortByRow and sets DialogResult to OK. Escape or the Cancel button sets it to Cancel.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Pub_LIST_SELECT_SMALL

    ''' <summary>
    ''' Holds the row the user picked. It is set only just before DialogResult becomes OK, so
    ''' callers should read it only after an OK result.
    ''' </summary>
    Public sel_SortByRow As UltraGridRow
    ''' <summary>
    ''' Chooses which list is shown. It must be set before SetData, because binding the data source
    ''' raises the InitializeLayout and InitializeRow handlers, and both branch on this value.
    ''' </summary>
    Public enum_CurFormSelectListSmall As Enum_SelectListSmall
    ''' <summary>
    ''' Styling runs here, right after the designer controls exist, so the grid and button are
    ''' styled before any data is bound.
    ''' </summary>
    Sub New()
        InitializeComponent()
        Display_GUI()
    End Sub

    ''' <summary>
    ''' Only the caption is applied on load; any failure is written to the error log with its own
    ''' numeric tag.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_SMALL_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("747000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter accepts only when a row is active, so pressing Enter on an empty list leaves the
    ''' dialog open. Escape always cancels.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_SMALL_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If UltraGrid_Main.ActiveRow IsNot Nothing Then
                        Me.sel_SortByRow = UltraGrid_Main.ActiveRow
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("747002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the table first, so Rows.Count reflects the new data before the height is computed.
    ''' </summary>
    Public Sub SetData(in_Dtable As DataTable)
        Try
            Me.UltraGrid_Main.DataSource = in_Dtable
            Dim RowsCount As Integer = UltraGrid_Main.Rows.Count

            Dim FormHeight As Integer
            ' Each row gets 44 pixels plus a 60 pixel base. The non-PC branch adds 42 more,
            ' matching the Cancel button that Display_GUI shows only in that mode. The grid is
            ' docked to fill only in PC mode.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                FormHeight = 60 + (44 * RowsCount)
            Else
                FormHeight = 60 + (44 * RowsCount) + 42
            End If


            ' Clamps the height to 100..700. For example, 3 rows in PC mode give 60 + 132 = 192,
            ' and 3 rows otherwise give 234. 0 rows give 60, which is raised to 100, and 20 rows
            ' give 940, which is cut to 700.
            If FormHeight < 100 Then
                FormHeight = 100
            ElseIf FormHeight > 700 Then
                FormHeight = 700
            End If

            Me.Height = FormHeight
        Catch ex As Exception
            mod_log_ErrorFileWrite("747003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets only the window caption, from a shared string.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Me.Text = str_frm_SelListSmall_Caption

    End Sub

    ''' <summary>
    ''' Applies the shared skin colour and the grid and button styles. The Cancel button is hidden
    ''' in PC mode, which is why SetData reserves extra height only for the other mode.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_Cancel.Visible = False
            Else
                Me.UltraButton_Cancel.Visible = True
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("564339099" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel and leaves sel_SortByRow unchanged.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Marks the newly active row as selected so the current choice is highlighted. Any exception
    ''' here is caught and ignored.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs once per bound row. Only the NACINI_PLACANJA list filters anything: a row whose
    ''' np_category_fk equals 4 is hidden, so it can't be activated or picked, though it stays in
    ''' the DataTable. Errors are caught and ignored.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles UltraGrid_Main.InitializeRow
        Try

            If Me.enum_CurFormSelectListSmall = Enum_SelectListSmall.NACINI_PLACANJA Then
                If e.Row.Cells("np_category_fk").Value = 4 Then
                    e.Row.Hidden = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The helper runs first, then both band headers are hidden so only the cell values show. Each
    ''' case below then unhides the one column to display and re-hides its index or ID column. A
    ''' list kind with no case here keeps the column state the helper left.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False

            Select Case Me.enum_CurFormSelectListSmall
                Case Enum_SelectListSmall.KATEGORIJE_ARTIKALA
                    ' Each column name must exist in the bound table. A missing name throws, and
                    ' the catch below stops the remaining layout steps.
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_id_pk").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
                Case Enum_SelectListSmall.GRUPE_ARTIKALA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
                Case Enum_SelectListSmall.PDV_GRUPE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
                Case Enum_SelectListSmall.NACINI_PLACANJA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
                Case Enum_SelectListSmall.PRINT_RACUN_LISTA_STAVKE_BEZ_STAVKI
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("PrintOptionName").Hidden = False
                Case Enum_SelectListSmall.PRINT_INTERFACE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Interface_name").Hidden = False
                Case Enum_SelectListSmall.COM_PORT_SPEED
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("COMspeed").Hidden = False
                Case Enum_SelectListSmall.LISTA_KASA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ks_name").Hidden = False
                Case Enum_SelectListSmall.VELICINA_TOUCH_BOTUNA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("SizeName").Hidden = False
                Case Enum_SelectListSmall.WINDOWS_PRINTERS
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Printer_name").Hidden = False
                Case Enum_SelectListSmall.DISPLAY_ZA_KUPCA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("DeviceName").Hidden = False
                Case Enum_SelectListSmall.FISKALIZACIJA_OPTIONS
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.REGISTRACIJA_TRAJNA_VREMENSKA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.LISTA_JMJ
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("sy_jmj_name").Hidden = False
                Case Enum_SelectListSmall.TOP_LISTA_TOUCH_ARTIKALA_REDOSLIJED
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("RedoslijedIndex").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("RedoslijedName").Hidden = False
                Case Enum_SelectListSmall.TOP_LISTA_TOUCH_ARTIKALA_BROJ
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("BrArt_Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("BrArt_Number").Hidden = False
                ' For both email lists only the address is shown; the server, login, SSL, port and
                ' sort columns stay hidden.
                Case Enum_SelectListSmall.EMAIL_SENDER_LIST
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Email_Address").Hidden = False
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("SMTP_Server").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("UserName").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Password").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Use_SSL").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Use_SSL_str").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Port").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("SortIndex").Hidden = True
                Case Enum_SelectListSmall.EMAIL_RECIPIENT_LIST
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Email_Address").Hidden = False
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("SMTP_Server").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("UserName").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Password").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Use_SSL").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Use_SSL_str").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Port").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("SortIndex").Hidden = True
                Case Enum_SelectListSmall.VRSTA_BOTUNA_GUI
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ID").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.LISTA_ARTIKALA_FILTER
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("FilterIndex").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("FilterName").Hidden = False
                Case Enum_SelectListSmall.STANJE_SKLADISTA_FILTER
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("FilterIndex").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("FilterName").Hidden = False
                Case Enum_SelectListSmall.VAGA_TYPE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("VagaIndex").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("VagaName").Hidden = False
                Case Enum_SelectListSmall.OTVORENO_ZATVORENO
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("ID").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.NIVO_CIJENA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("NivoIndex").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("NivoName").Hidden = False
                Case Enum_SelectListSmall.BAR_CODE_TYPE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.RACUNI_POPUST_OPCIJE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.PROGRAM_TYPES
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.PROGRAM_USER_TYPES
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.ERACUN_PROVIDERS
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.TIP_LICENCE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.EMAIL_DEFAULT_PROVIDERS
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.EMAIL_SEND_POSTAVKE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.OPCIJE_RACUNI_SA_BEZ_NAPOJNICE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.M2PAY_TIP_UREDAJA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.TIP_FISKALIZACIJE
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False
                Case Enum_SelectListSmall.TIP_POREZA
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Index").Hidden = True
                    Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("Name").Hidden = False

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cursor.Position is in screen coordinates, so it is converted to grid client coordinates
    ''' before the hit test.
    ''' </summary>
    Private Sub UltraGrid_ChooseList_Click(sender As Object, e As EventArgs) Handles UltraGrid_Main.Click
        Try
            Dim clickPoint As Point = System.Windows.Forms.Cursor.Position

            clickPoint = UltraGrid_Main.PointToClient(clickPoint)
            ' The element found is usually a cell or text element nested inside a row. The loop
            ' below climbs its parents until it reaches a RowUIElement, so a click anywhere within
            ' a row counts as a row click.
            Dim element As UIElement = UltraGrid_Main.DisplayLayout.UIElement.ElementFromPoint(clickPoint)

            If element IsNot Nothing Then
                While (element IsNot Nothing)
                    ' Clicks on a scrollbar or on empty space below the rows never reach a
                    ' RowUIElement, so they leave the dialog open. The type is compared exactly,
                    ' so subclasses of RowUIElement are not matched.
                    If element.GetType() Is GetType(RowUIElement) Then
                        'Row click
                        If UltraGrid_Main.ActiveRow IsNot Nothing Then
                            Me.sel_SortByRow = UltraGrid_Main.ActiveRow
                            Me.DialogResult = System.Windows.Forms.DialogResult.OK
                        End If
                        ' Stops at the first row ancestor, whether or not a row was active.
                        Return
                    End If
                    element = element.Parent
                End While
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
