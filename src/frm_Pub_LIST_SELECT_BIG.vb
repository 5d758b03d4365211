Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Large pick list with several multi-line columns. Set enum_FormSelectBig before SetData. ENTER
''' or PRIHVATI on the active row ends with sel_Row (and for REMOTE_USERS ResObj, the chosen
''' client's data) set and DialogResult OK; ESC or ODUSTANI end with Cancel.
''' </summary>
Public Class frm_Pub_LIST_SELECT_BIG

    ''' <summary>
    ''' Only REMOTE_USERS changes anything in this form. Any other value shows every column and
    ''' leaves ResObj untouched.
    ''' </summary>
    Public enum_FormSelectBig As Enum_SelectListBig
    ''' <summary>
    ''' Set only together with DialogResult OK.
    ''' </summary>
    Public sel_Row As UltraGridRow
    ''' <summary>
    ''' Filled only by the REMOTE_USERS branch of StartOption_NASTAVAK, with a
    ''' cls_rest_KNJIGOVODSTVENA_LICENCA_DATA. For other lists it keeps whatever it held before.
    ''' </summary>
    Public ResObj As Object

    Sub New()
        InitializeComponent()
        ' Styling and the choice between buttons and the F-options label are settled here in the
        ' constructor, before Load runs and sets the captions.
        Display_GUI()
    End Sub

    Private Sub frm_Pub_LIST_SELECT_BIG_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = str_frm_SelListMedium_Caption
            lbl_main.Text = str_frm_SelListMedium_Caption
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
        Catch ex As Exception
            mod_log_ErrorFileWrite("750000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_LIST_SELECT_BIG_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' Enter runs the same path as the OK button. It is the way to accept when the PC
                ' program type hides the buttons.
                Case Keys.Enter
                    StartOption_NASTAVAK()
                Case Keys.Escape
                    ' Escape leaves sel_Row and ResObj as they were and only sets Cancel, which
                    ' closes the modal dialog.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("750001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(in_DView As DataView)
        Try
            ' Setting the data source makes the grid lay itself out and raise InitializeLayout,
            ' which reads enum_FormSelectBig. That is why the enum has to be set first.
            Me.UltraGrid_Main.DataSource = in_DView
        Catch ex As Exception
            mod_log_ErrorFileWrite("750002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the active row. For REMOTE_USERS the row becomes the chosen client's data: its
    ''' database connection (host, user, password from the row; the database name is set later from
    ''' DB_Prefix and the business year) and its licence, a copy of the main licence carrying the
    ''' client's object, company and warehouse data from the row.
    ''' </summary>
    Public Sub StartOption_NASTAVAK()
        Try
            ' With an empty list there is no active row, so no result is set and the dialog stays
            ' open.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            ' Get_Cell_Text reads from sel_Row, so sel_Row must be assigned before any cell is
            ' read below.
            sel_Row = UltraGrid_Main.ActiveRow

            Select Case enum_FormSelectBig
                Case Enum_SelectListBig.REMOTE_USERS
                    Dim dataObj As New cls_rest_KNJIGOVODSTVENA_LICENCA_DATA
                    ' The database name is passed empty here. Host, user and password come
                    ' straight from the row's text cells.
                    dataObj.Selected_DB_Obj = New cls_settings_dbase(Get_Cell_Text("DB_Host"), "", Get_Cell_Text("DB_User"), Get_Cell_Text("DB_Pass"), -1)

                    ' The client's values below are written onto lic, the object returned by
                    ' mod_lic_Get_LICENCE_Clone, and not onto varConfig_LICENCE_MAIN.
                    Dim lic As cls_settings_licence = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
                    lic.str_CONFIG_ObjectType = Get_Cell_Text("ObjectType")
                    lic.str_CONFIG_ObjectName = Get_Cell_Text("ObjectName")
                    lic.str_CONFIG_ObjectAddress_Name = Get_Cell_Text("ObjectAddressName")
                    lic.str_CONFIG_ObjectAddress_Broj = Get_Cell_Text("ObjectAddressBroj")
                    lic.str_CONFIG_ObjectPlace_PostanskiBroj = Get_Cell_Text("ObjectPlacePostBroj")
                    lic.str_CONFIG_ObjectPlace_Name = Get_Cell_Text("ObjectPlaceName")
                    lic.str_CONFIG_CompanyName = Get_Cell_Text("CompanyName")
                    lic.str_CONFIG_CompanyAddress_Name = Get_Cell_Text("CompanyAddressName")
                    lic.str_CONFIG_CompanyAddress_Broj = Get_Cell_Text("CompanyAddressBroj")
                    lic.str_CONFIG_CompanyPlace_PostanskiBroj = Get_Cell_Text("CompanyPlacePostBroj")
                    lic.str_CONFIG_CompanyPlace_Name = Get_Cell_Text("CompanyPlaceName")
                    lic.str_CONFIG_CompanyOIB = Get_Cell_Text("CompanyOIB")
                    lic.str_CONFIG_CompanyDirector = Get_Cell_Text("CompanyVlasnik")
                    lic.str_CONFIG_CompanyIBAN = Get_Cell_Text("CompanyIBAN")
                    lic.str_CONFIG_CompanyTel = Get_Cell_Text("CompanyTel")
                    lic.str_CONFIG_CompanyFax = Get_Cell_Text("CompanyFax")
                    lic.str_CONFIG_Napomena = Get_Cell_Text("AddInfo_Napomena")
                    ' This is the only field read as a boolean rather than as text.
                    lic.var_PROGRAM_USE_SKLADISTE = mod_convert_data_DB_To_APP_Get_BOOLEAN(sel_Row.Cells("Lic_Skladiste").Value)
                    dataObj.Selected_Licence = lic

                    ResObj = dataObj
            End Select

            ' OK is set only after ResObj is built, so a caller that sees OK can read the client's
            ' data from ResObj.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On failure DialogResult is not set, so the dialog stays open.
            mod_log_ErrorFileWrite("750003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Function Get_Cell_Text(ByVal in_Column As String) As String
        ' A column name that the bound view lacks makes the Cells lookup throw. The caller's catch
        ' then logs the error and no OK follows.
        Return mod_convert_data_DB_To_APP_Get_TEXT(sel_Row.Cells(in_Column).Value)
    End Function

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' Example: for the PC program type, isPC is True, so both buttons are hidden and the
            ' F-options label is shown. Every other type shows the buttons and hides the label.
            Dim isPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_OK.Visible = Not isPC
            UltraButton_Cancel.Visible = Not isPC
            lab_F_options.Visible = isPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("750004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        StartOption_NASTAVAK()
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the activated row keeps the highlight on the row that Enter or OK will
            ' take. Any exception here is ignored without logging.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' REMOTE_USERS shows the texts that Get_Config_REMOTE_USERS builds for each client, one per
    ''' column; other lists show all their columns.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            If enum_FormSelectBig = Enum_SelectListBig.REMOTE_USERS Then
                ' Every column is hidden first, so only the seven listed below become visible.
                mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
                Dim visiblePosition As Integer = 0
                For Each columnName As String In New String() {"ObjectInfo", "CompanyInfoMain", "CompanyInfoRest", "LicInfo", "DBInfo", "PrintInfo", "Napomena"}
                    ' Each listed column must exist in the view. A missing one throws, ends the
                    ' loop and leaves the columns after it hidden.
                    With Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(columnName)
                        .Hidden = False
                        .CellMultiLine = DefaultableBoolean.True
                        ' Positions follow the array order, from ObjectInfo at 0 to Napomena at 6.
                        .Header.VisiblePosition = visiblePosition
                    End With
                    visiblePosition += 1
                Next
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("750005" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
