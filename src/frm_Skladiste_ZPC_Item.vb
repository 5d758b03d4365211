Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Zapisnik o promjeni cijena (ZPC): zaglavlje (frm_Skladiste_ZPC_Zaglavlje), stavke
''' (frm_Skladiste_ZPC_Stavka) sa starom i novom cijenom artikla i količinom na skladištu, knjiženje,
''' poništavanje i ispis. Način rada (unos / pregled) dolazi kao drugi argument SetData.
''' </summary>
Public Class frm_Skladiste_ZPC_Item

    ''' <summary>
    ''' The ZPC document this form shows and edits. SetData assigns it, and Save_ZPC replaces it
    ''' with the object returned by DBase_Skladiste_Insert_ZPC when a new document is first stored,
    ''' so any later save on this form goes through the update branch with that returned object.
    ''' </summary>
    Public Current_Obj As cls_sklad_ZPC_Item
    ''' <summary>
    ''' Edit or view mode, assigned by SetData. Load, KeyDown, FormClosing and the Cancel button all
    ''' read it to decide which actions exist and whether leaving can save anything.
    ''' </summary>
    Public enum_FormMode As Enum_DialogMode
    ''' <summary>
    ''' Never assigned in this form, so the caller sets it before showing. It chooses the text of
    ''' the FormClosing question, and the value EXIT_BEZ_SNIMANJA_PROMJENA makes StartOption_EXIT
    ''' return without saving.
    ''' </summary>
    Public enum_ExitPoruka As Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA

    Public NeedToSaveOnExit As Boolean = True ' spremanje nacrta kod izlaza (isključuju ga knjiženje i poništavanje)
    ''' <summary>
    ''' Only FormClosing reads this. When it is False, the form closes without the question and
    ''' without calling StartOption_EXIT, so no draft is written; posting and cancelling turn it off
    ''' for that reason.
    ''' </summary>
    Public NeedMsgBoxOnExit As Boolean = True ' pitanje kod izlaza

    ''' <summary>
    ''' Set to True by every header change and by each item add, edit or delete, and reset in Load.
    ''' While it is False, closing neither asks nor saves a draft.
    ''' </summary>
    Private IsFormDirty As Boolean

    ''' <summary>
    ''' Cache of active articles, filled by the first item add and reused for every later add. The
    ''' article list is therefore queried at most once per form instance.
    ''' </summary>
    Private ARTIKLIlist As cls_osn_ARTIKAL_List
    ''' <summary>
    ''' Cache of VAT groups, loaded lazily by add or edit and handed to every item dialog so that
    ''' dialog does not load it itself.
    ''' </summary>
    Private GRUPE_PDV_dtable As DataTable

#Region "INIT"
    ''' <summary>
    ''' Styling runs before the border choice. With the toolbar option on, the form keeps a fixed
    ''' single border; otherwise it is borderless.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            Call Display_GUI()

            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' Every handler in this form catches its own exceptions and writes them to the error
            ' log with a distinct numeric tag. Handlers that act on the document also show the
            ' message to the user.
            mod_log_ErrorFileWrite("56350800" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_ZPC_Item_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs when ShowDialog first displays the form, after SetData has already filled the
        ' document and chosen the mode.
        Try
            ' Naslovi i botuni ovise o načinu rada, koji SetData postavlja prije ShowDialog.
            Call SetAllStaticStrings()
            Call SetView_BY_MODE()
            ' Reset after the mode-dependent setup, so nothing done while preparing the form
            ' counts as an unsaved change.
            IsFormDirty = False
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350801" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_ZPC_Item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Both branches share F2, Enter, F10, F11 and Escape. A key that belongs only to the other
        ' mode falls through the Select and does nothing.
        Try
            If Me.enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                Select Case e.KeyCode
                    Case Keys.F2 : Call StartOption_REDOSLIJED()
                    Case Keys.F4 : Call StartOption_IZMJENA_ZAGLAVLJA()
                    Case Keys.F5 : Call StartOption_ADD_STAVKA()
                    Case Keys.F6 : Call StartOption_IZMJENA_STAVKE()
                    Case Keys.F8 : Call StartOption_BRISI_STAVKU()
                    Case Keys.F9 : Call StartOption_KNJIZENJE()
                    Case Keys.F12 : Call StartOption_PONISTI_ZPC()
                    Case Keys.Enter : Call StartOption_DETALJI_STAVKE()
                    Case Keys.F10 : memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : memFrm_Calendar.ShowDialog()
                    Case Keys.Escape
                        ' Izlaz prolazi kroz FormClosing, koji pita prije zatvaranja.
                        Me.NeedToSaveOnExit = True
                        ' Setting DialogResult on a modal form closes it and raises FormClosing.
                        ' There, StartOption_EXIT may store a draft when the document has changes.
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            Else
                Select Case e.KeyCode
                    Case Keys.F2 : Call StartOption_REDOSLIJED()
                    Case Keys.F7 : Call StartOption_PRINT()
                    Case Keys.Enter : Call StartOption_DETALJI_STAVKE()
                    Case Keys.F10 : memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : memFrm_Calendar.ShowDialog()
                    Case Keys.Escape
                        ' In view mode nothing is saved. FormClosing also returns at once in this
                        ' mode, so there is no question either.
                        Me.NeedToSaveOnExit = False
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350802" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_ZPC_Item_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The three early exits mean only an edit-mode form with the question enabled and unsaved
        ' changes ever asks. In every other case the close simply proceeds.
        Try
            If Me.enum_FormMode <> Enum_DialogMode.VIEW_EDIT Then Exit Sub
            If Me.NeedMsgBoxOnExit = False Then Exit Sub
            If Me.IsFormDirty = False Then Exit Sub

            Dim MsgText As String
            ' Only EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO gets the "saved but not posted" wording.
            ' Every other value of enum_ExitPoruka gets the "leave without saving" wording.
            If Me.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO Then
                MsgText = "ZPC dokument će biti spremljen, ali nije proknjižen. Izlaz iz ZPC dokumenta?"
            Else
                MsgText = "Izlaz iz ZPC dokumenta bez spremanja promjena?"
            End If

            Dim MsgB As New frm_Pub_MESSAGEBOX(MsgText, Enum_MessageBox.MSG_QUESTION)
            MsgB.ShowDialog()
            ' OK hands over to StartOption_EXIT, which still applies its own conditions, so OK
            ' does not always mean a save. Any other answer cancels the close and leaves the form
            ' open with its changes.
            If MsgB.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Call Me.StartOption_EXIT()
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350803" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        ' Captions come from shared string constants, except the cancel-document button, whose
        ' text is written here. The title and the two key-hint lines depend on enum_FormMode, so
        ' SetData must run before this.
        Try
            lbl_Stat_1.Text = str_PRINT_ZPC
            lbl_Stat_2.Text = str_PT_NADNEVAK
            lbl_Stat_3.Text = str_PT_BROJ_PRIMKE
            lbl_Stat_4.Text = str_PT_NAPOMENA

            lbl_Stat_7.Text = str_PT_ZADUZENJE_VPC
            lbl_Stat_8.Text = str_PT_ZADUZENJE_PDV
            lbl_Stat_9.Text = str_PT_ZADUZENJE_MPC

            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_IzmjenaZaglavlja.Text = str_Btn_DefinicijaZaglavlja
            UltraButton_UpisStavke.Text = str_Btn_UnosStavke
            UltraButton_IzmjenaStavke.Text = str_Btn_IzmjenaStavke
            UltraButton_BrisanjeStavke.Text = str_Btn_BrisanjeStavke
            UltraButton_DetaljiStavke.Text = str_Btn_DetaljiStavke
            UltraButton_KnjizenjeZPC.Text = str_Btn_UnosUSistem
            UltraButton_PonistiZPC.Text = "Poništi ZPC"
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_Cancel.Text = str_Btn_ODUSTANI

            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                Me.Text = strMAIN_ZPC & " - unos"
                lbl_F_opt_1.Text = "F2 - Redoslijed    F4 - Zaglavlje    F5 - Upis stavke    F6 - Izmjena stavke    F8 - Briši stavku"
                lbl_F_opt_2.Text = "ENTER - Detalji stavke    F9 - Knjiženje    F12 - Poništi ZPC    F10 - Kalkulator    ESC - Izlaz"
            Else
                Me.Text = strMAIN_ZPC & " - pregled"
                lbl_F_opt_1.Text = "F2 - Redoslijed    ENTER - Detalji stavke"
                lbl_F_opt_2.Text = "F7 - Tisak    F10 - Kalkulator    F11 - Kalendar    ESC - Izlaz"
            End If
            ' The headline label repeats the window title in upper case, including the mode
            ' suffix.
            lbl_main.Text = Me.Text.ToUpper
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350804" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puni formu iz ZPC dokumenta. Način rada (VIEW_EDIT ili VIEW_READONLY) dolazi kao drugi
    ''' argument, za razliku od ostalih skladišnih dokumenata koji ga primaju kroz enum_FormMode.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_ZPC_Item, ByVal in_FormMode As Enum_DialogMode)
        ' Order matters. The header and totals come first, then the grid is bound, then the sort
        ' is applied, and the grid caption is written last so its row count and sort description
        ' reflect the sorted view.
        Try
            Current_Obj = InObj
            enum_FormMode = in_FormMode

            Call Redisplay_ZPC_Header()
            ' The grid is bound to the DataView rather than the table. Sorting the view, adding
            ' rows and deleting rows in Result_DTable therefore show up in the grid without
            ' rebinding, and a DataView with the default row-state filter hides deleted rows.
            UltraGrid_Main.DataSource = Current_Obj.Result_DView
            Call Redisplay_Count_Data()

            ' Every call to SetData starts in entry order (sort index 0), whatever order the
            ' caller's object carried.
            Current_Obj.SortBy_Index = 0
            Call Apply_GridListSort()
            Call Redisplay_GridHeader()
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350805" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "PRIKAZ"
    Private Sub Display_GUI()
        ' Applies the shared skin to labels, grid and buttons. It then picks between the PC layout
        ' (full-size grid with F-key hints) and the touch layout (button panels), based on the
        ' licensed program type.
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            For Each lbl As Label In New Label() {lbl_Stat_1, lbl_Stat_2, lbl_Stat_3, lbl_Stat_4, lbl_Stat_7, lbl_Stat_8, lbl_Stat_9}
                Call SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In New Label() {lbl_broj, lbl_datum, lbl_dokument, lbl_opis, lbl_Count_Zaduzenje_OSNOVICA, lbl_Count_Zaduzenje_PDV, lbl_Count_Zaduzenje_UKUPNO}
                Call SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_2)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            ' AllButtons also returns the four grid navigation buttons, so they receive the same
            ' styling as the action buttons.
            For Each btn As Infragistics.Win.Misc.UltraButton In AllButtons()
                Call SET_GUI_FORMS_ULTRA_BUTTON(btn)
            Next

            ' PC: grid preko cijele širine, bez touch botuna, s F opcijama.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.lbl_F_opt_1.Visible = True
                Me.lbl_F_opt_2.Visible = True
            Else
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                Me.lbl_F_opt_1.Visible = False
                Me.lbl_F_opt_2.Visible = False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350806" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The array order is relied on. Panel_Bottom_Buttons_Resize lays out indexes 0 to 9, which are
    ''' the ten action buttons, in that order; the last four entries are the up/down navigation
    ''' buttons.
    ''' </summary>
    Private Function AllButtons() As Infragistics.Win.Misc.UltraButton()
        Return New Infragistics.Win.Misc.UltraButton() {UltraButton_Redoslijed, UltraButton_IzmjenaZaglavlja, UltraButton_UpisStavke, UltraButton_IzmjenaStavke, UltraButton_BrisanjeStavke,
                                                          UltraButton_DetaljiStavke, UltraButton_KnjizenjeZPC, UltraButton_PonistiZPC, UltraButton_Tisak, UltraButton_Cancel,
                                                          UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
    End Function

    ''' <summary>
    ''' U pregledu ostaju redoslijed, detalji, ispis i izlaz; u unosu svi botuni osim ispisa.
    ''' </summary>
    Public Sub SetView_BY_MODE()
        Try
            Dim IsEdit As Boolean = (enum_FormMode = Enum_DialogMode.VIEW_EDIT)
            UltraButton_IzmjenaZaglavlja.Visible = IsEdit
            UltraButton_UpisStavke.Visible = IsEdit
            UltraButton_IzmjenaStavke.Visible = IsEdit
            UltraButton_BrisanjeStavke.Visible = IsEdit
            UltraButton_KnjizenjeZPC.Visible = IsEdit
            UltraButton_PonistiZPC.Visible = IsEdit
            UltraButton_Tisak.Visible = Not IsEdit
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350807" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Redisplay_ZPC_Header()
        ' Fills the header labels from Current_Obj. It runs on SetData and again after the header
        ' dialog returns OK.
        Try
            lbl_broj.Text = CStr(Current_Obj.Broj)
            ' A Date left at its default value has year 1, which this form treats as "no date",
            ' both here and in StartOption_KNJIZENJE. A set value shows as day.month.year followed
            ' by 24-hour hours:minutes.
            If Current_Obj.NadnevakVrijeme.Year <> 1 Then
                lbl_datum.Text = Current_Obj.NadnevakVrijeme.ToString("dd.MM.yyyy HH:mm")
            Else
                lbl_datum.Text = ""
            End If
            ' ZPC nastao iz primke nosi njen broj; ručno upisani ZPC nema dokumenta (-1).
            If Current_Obj.Dokument_ID <> -1 Then
                lbl_dokument.Text = Current_Obj.Dokument_Broj & " (" & CStr(Current_Obj.Dokument_SysBroj) & ")"
            Else
                lbl_dokument.Text = ""
            End If
            lbl_opis.Text = Current_Obj.Opis
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350808" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Redisplay_Count_Data()
        ' The three totals are computed by Current_Obj, not here. The pattern "####,##0.00" groups
        ' thousands and forces two decimals, so 1234.5 shows as 1,234.50 and 0 as 0.00, using the
        ' current culture's separators.
        Try
            lbl_Count_Zaduzenje_OSNOVICA.Text = Current_Obj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            lbl_Count_Zaduzenje_PDV.Text = Current_Obj.Count_Zaduzenje_PDV.ToString("####,##0.00")
            lbl_Count_Zaduzenje_UKUPNO.Text = Current_Obj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00")
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350809" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Redisplay_GridHeader()
        ' The grid caption has two lines: the caption text with the visible row count, then the
        ' sort description that Apply_GridListSort stored. It must run again after any add, delete
        ' or sort change.
        Try
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & CStr(UltraGrid_Main.Rows.Count) & vbCrLf & Current_Obj.SortBy_Description
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350810" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Function CreateSortByList() As DataTable
        ' The sort choices offered by StartOption_REDOSLIJED. The SortIndex values 0 to 3 must
        ' stay identical to the Case values in Apply_GridListSort, because the chosen row's
        ' SortIndex is used directly as the sort index.
        Dim dtable As New DataTable
        dtable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        dtable.Columns.Add("SortByName", Type.GetType("System.String"))
        dtable.Rows.Add(New Object() {0, str_SortBy_VRIJEME_UNOSA})
        dtable.Rows.Add(New Object() {1, str_SortBy_NAZIV_ARTIKLA})
        dtable.Rows.Add(New Object() {2, str_SortBy_GRUPA_ARTIKLA})
        dtable.Rows.Add(New Object() {3, str_SortBy_IZNOS_ZADUZENJA})
        Return dtable
    End Function

    Public Sub Apply_GridListSort()
        ' Sets the DataView sort expression and stores a readable description on Current_Obj.
        ' Because the grid is bound to the view, the rows reorder immediately.
        Try
            ' An index outside 0 to 3 matches no case, so the previous sort and description stay
            ' unchanged.
            Select Case Current_Obj.SortBy_Index
                Case 0
                    ' Sorting by the item ID gives entry order, because GetNextFree_ID always
                    ' hands out a number above every existing one.
                    Current_Obj.Result_DView.Sort = "pcs_id_pk"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME_UNOSA
                Case 1
                    Current_Obj.Result_DView.Sort = "ar_naziv"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    ' Grouped by article group, with items in the same group ordered by article
                    ' name.
                    Current_Obj.Result_DView.Sort = "ga_name, ar_naziv"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                Case 3
                    ' Ascending by the retail amount of the item's price-change charge.
                    Current_Obj.Result_DView.Sort = "pcs_ar_zaduzenje_mpc"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS_ZADUZENJA
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350811" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Function GetNextFree_ID() As Integer
        ' Novi redak dobiva broj za jedan veći od najvećeg u listi, pa redoslijed unosa ostaje.
        Dim id As Integer = 0
        For Each row As DataRow In Current_Obj.Result_DTable.Rows
            ' Deleted rows are skipped because reading a current value from a deleted DataRow
            ' throws. Their IDs are also no longer in use.
            If row.RowState <> DataRowState.Deleted AndAlso mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pcs_id_pk")) > id Then
                id = mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pcs_id_pk"))
            End If
        Next
        Return id + 1
    End Function

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' Every column is first hidden and made read-only. Only the eleven columns below are then
        ' shown, with a caption, number format, width, alignment and a position from 0 to 10.
        Try
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines, because each caption joins two strings with a line break.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2

            Dim L As Infragistics.Win.HAlign = Infragistics.Win.HAlign.Left
            Dim R As Infragistics.Win.HAlign = Infragistics.Win.HAlign.Right
            ' Money columns use the standard "N2" format (two decimals). The stock quantity uses
            ' "N3" (three decimals), and text columns use no format.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA_1 & vbNewLine & str_GridHeader_NAZIV_ARTIKLA_2, "", 160, L, L, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_old_name", str_GridHeader_STARA_PDV_GRUPA_1 & vbNewLine & str_GridHeader_STARA_PDV_GRUPA_2, "", 70, L, L, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_vpc", str_GridHeader_STARA_VPC_1 & vbNewLine & str_GridHeader_STARA_VPC_2, "N2", 65, R, R, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_mpc", str_GridHeader_STARA_MPC_1 & vbNewLine & str_GridHeader_STARA_MPC_2, "N2", 65, R, R, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_new_name", str_GridHeader_NOVA_PDV_GRUPA_1 & vbNewLine & str_GridHeader_NOVA_PDV_GRUPA_2, "", 70, L, L, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_vpc", str_GridHeader_NOVA_VPC_1 & vbNewLine & str_GridHeader_NOVA_VPC_2, "N2", 65, R, R, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_mpc", str_GridHeader_NOVA_MPC_1 & vbNewLine & str_GridHeader_NOVA_MPC_2, "N2", 65, R, R, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_kolicina_skladiste", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N3", 75, R, R, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_vpc", str_GridHeader_ZADUZENJE_VPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_VPC_2, "N2", 75, R, R, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_pdv", str_GridHeader_ZADUZENJE_PDV_1 & vbNewLine & str_GridHeader_ZADUZENJE_PDV_2, "N2", 75, R, R, 9)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_zaduzenje_mpc", str_GridHeader_ZADUZENJE_MPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_MPC_2, "N2", 75, R, R, 10)
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350812" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on the active row. The item actions read ActiveRow, so
            ' what looks selected is what they act on.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350813" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        ' Splits the panel height into four equal buttons with fixed gaps. Example: height 400 and
        ' gap 5 give CInt(385 / 4) = 96, tops 0, 101, 202 and 303.
        Try
            Dim Btns() As Infragistics.Win.Misc.UltraButton = {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
            Dim H_Button As Integer = CInt((Panel_Buttons_UpDown.Height - 3 * var_RazmakIzmedjuBotuna) / 4)
            For i As Integer = 0 To 3
                Btns(i).SetBounds(Btns(i).Left, i * (H_Button + var_RazmakIzmedjuBotuna), Btns(i).Width, H_Button)
            Next
            ' The last button is stretched to the panel's bottom edge to absorb rounding. In the
            ' example above it ends up 97 high instead of 96.
            UltraButton_page_down.Height = Panel_Buttons_UpDown.Height - UltraButton_page_down.Top
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350814" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            ' Deset botuna u dva reda po pet.
            Dim Btns() As Infragistics.Win.Misc.UltraButton = AllButtons()
            ' Example: with width 1000, height 100 and gap 5, each button is CInt(980 / 5) = 196
            ' wide and CInt(95 / 2) = 48 high. Button 7 then sits at column 2 and row 1, at left
            ' 402 and top 53.
            Dim W_Button As Integer = CInt((Panel_Bottom_Buttons.Width - 4 * var_RazmakIzmedjuBotuna) / 5)
            Dim H_Button As Integer = CInt((Panel_Bottom_Buttons.Height - var_RazmakIzmedjuBotuna) / 2)
            For i As Integer = 0 To 9
                Btns(i).SetBounds((i Mod 5) * (W_Button + var_RazmakIzmedjuBotuna), (i \ 5) * (H_Button + var_RazmakIzmedjuBotuna), W_Button, H_Button)
            Next
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350815" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_IzmjenaZaglavlja.Click, UltraButton_UpisStavke.Click,
                                                                                                     UltraButton_IzmjenaStavke.Click, UltraButton_BrisanjeStavke.Click, UltraButton_DetaljiStavke.Click,
                                                                                                     UltraButton_KnjizenjeZPC.Click, UltraButton_PonistiZPC.Click, UltraButton_Tisak.Click, UltraButton_Cancel.Click
        Try
            ' Dispatch is by the control's Name string, so renaming a button in the designer
            ' silently disconnects it from its action.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Redoslijed" : Call StartOption_REDOSLIJED()
                Case "UltraButton_IzmjenaZaglavlja" : Call StartOption_IZMJENA_ZAGLAVLJA()
                Case "UltraButton_UpisStavke" : Call StartOption_ADD_STAVKA()
                Case "UltraButton_IzmjenaStavke" : Call StartOption_IZMJENA_STAVKE()
                Case "UltraButton_BrisanjeStavke" : Call StartOption_BRISI_STAVKU()
                Case "UltraButton_DetaljiStavke" : Call StartOption_DETALJI_STAVKE()
                Case "UltraButton_KnjizenjeZPC" : Call StartOption_KNJIZENJE()
                Case "UltraButton_PonistiZPC" : Call StartOption_PONISTI_ZPC()
                Case "UltraButton_Tisak" : Call StartOption_PRINT()
                Case "UltraButton_Cancel"
                    ' Cancel behaves like Escape in the current mode. Edit mode leaves draft
                    ' saving possible through FormClosing, and view mode does not.
                    Me.NeedToSaveOnExit = (enum_FormMode = Enum_DialogMode.VIEW_EDIT)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350816" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click, UltraButton_page_down.Click
        Try
            ' The helper receives the button's Name string, so the navigation buttons must keep
            ' their designer names.
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("56350817" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "LOGIKA NA FORMI"
    Public Sub StartOption_REDOSLIJED()
        ' Lets the user pick one of the CreateSortByList rows. Only OK changes the sort; closing
        ' the picker any other way leaves the order as it was.
        Try
            Dim memForm As New frm_Pub_LIST_SELECT_SORTBY
            memForm.SetData(CreateSortByList())
            memForm.ShowDialog()
            If memForm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The chosen SortIndex becomes Current_Obj.SortBy_Index, so the choice stays with
                ' the document object.
                Current_Obj.SortBy_Index = CInt(memForm.sel_SortByRow.Cells("SortIndex").Value)
                Call Apply_GridListSort()
                Call Redisplay_GridHeader()
            End If
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56350818" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA_ZAGLAVLJA()
        Try
            ' Zaglavlje upisuje broj, nadnevak s vremenom i opis ravno u Current_Obj, samo na OK.
            Dim Memform As New frm_Skladiste_ZPC_Zaglavlje
            Memform.SetData(Current_Obj)
            Memform.ShowDialog()
            ' Only OK marks the form dirty and redraws the header. Any other result leaves both
            ' the labels and the dirty flag untouched.
            If Memform.DialogResult = Windows.Forms.DialogResult.OK Then
                Call Redisplay_ZPC_Header()
                IsFormDirty = True
            End If
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56350819" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Upis stavke: odabir artikla, stare cijene su trenutne cijene artikla, a količina je stanje
    ''' skladišta od početka poslovne godine do nadnevka ZPC-a. Nove cijene se upisuju u
    ''' frm_Skladiste_ZPC_Stavka, koja računa zaduženja.
    ''' </summary>
    Public Sub StartOption_ADD_STAVKA()
        Try
            ' Both lookups are loaded only on the first add and are then kept for the life of the
            ' form. Articles changed in the database meanwhile are not seen until the form is
            ' reopened.
            If ARTIKLIlist Is Nothing Then
                ARTIKLIlist = New cls_osn_ARTIKAL_List()
                ' The filter properties are set on a fresh list object, which is then replaced by
                ' the list the database call returns.
                ARTIKLIlist.Query_ar_is_active = 1
                ARTIKLIlist.Query_ar_kat_id_fk = 1
                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)
            End If
            If GRUPE_PDV_dtable Is Nothing Then GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA

            Dim frm_select_medium As New frm_Pub_LIST_SELECT_MEDIUM
            frm_select_medium.enum_FormSelectMedData = Enum_SelectListMedium.ARTIKLI
            frm_select_medium.SetData(ARTIKLIlist.Lista_DView)
            frm_select_medium.ShowDialog()
            ' Cancelling the article picker adds nothing and leaves the form clean.
            If frm_select_medium.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim artikal As New cls_osn_ARTIKAL_Item()
            ' The article's data is copied from the chosen picker row. The current VAT group and
            ' the wholesale and first retail price become the item's starting values.
            With frm_select_medium.sel_Row
                artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("ar_id_pk").Value)
                artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("ar_naziv").Value)
                artikal.sifra = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("ar_sifra").Value)
                artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("ar_jmj").Value)
                artikal.pdv_id = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("ar_pdv_fk").Value)
                artikal.pdv_naziv = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("gpdv_name").Value)
                artikal.pdv_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(.Cells("gpdv_postotak").Value)
                artikal.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("ar_grupa_fk").Value)
                artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("ga_name").Value)
                artikal.cijena_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(.Cells("ar_cijena_vpc").Value)
                artikal.cijena_mpc_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(.Cells("ar_cijena_mpc_1").Value)
            End With

            ' Stock quantity covers the current business year from 1 January at midnight up to the
            ' ZPC date and time. A ZPC dated earlier in the year therefore sees only the movements
            ' up to that moment.
            Dim Time_Start As New Date(var_Config_DBASE.CurrentBussinessYear, 1, 1, 0, 0, 0)
            Dim SkladInfo As cls_sklad_REPORT_Artikal_Info = var_DatabaseObject.DBase_Skladiste_Get_ARTIKAL_INFO(Time_Start, Current_Obj.NadnevakVrijeme, artikal.id)

            Dim StavkaObj As New cls_sklad_ZPC_Stavka
            ' The ID is reserved before the dialog opens. Cancelling the dialog does not consume
            ' it, because the next call scans the table again.
            StavkaObj.ID = GetNextFree_ID()
            StavkaObj.ZPC_ID = Current_Obj.ID
            StavkaObj.ArtikalObj = artikal
            ' Old and new values start out equal, so the user changes only what differs. The item
            ' dialog holds the new values that end up in the row.
            StavkaObj.Stara_VPC = artikal.cijena_vpc
            StavkaObj.Stara_PDV_Grupa_ID = artikal.pdv_id
            StavkaObj.Stara_PDV_Grupa_Name = artikal.pdv_naziv
            StavkaObj.Stara_PDV_Grupa_Postotak = artikal.pdv_postotak
            StavkaObj.Stara_MPC = artikal.cijena_mpc_1
            StavkaObj.Nova_VPC = artikal.cijena_vpc
            StavkaObj.Nova_PDV_Grupa_ID = artikal.pdv_id
            StavkaObj.Nova_PDV_Grupa_Name = artikal.pdv_naziv
            StavkaObj.Nova_PDV_Grupa_Postotak = artikal.pdv_postotak
            StavkaObj.Nova_MPC = artikal.cijena_mpc_1
            StavkaObj.Kolicina = SkladInfo.res_Stanje_Skladista_KOLICINA

            Dim Form_Stavka As New frm_Skladiste_ZPC_Stavka
            Form_Stavka.GRUPE_PDV_dtable = GRUPE_PDV_dtable
            Form_Stavka.SetData(StavkaObj)
            Form_Stavka.ShowDialog()
            ' Cancelling the item dialog leaves the table and the dirty flag unchanged.
            If Form_Stavka.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The row is created from Result_DTable so it has the table's columns. The article
            ' name, unit and group columns are copied in so the grid can show them and sort by
            ' name and group.
            Dim NewRow As DataRow = Current_Obj.Result_DTable.NewRow
            NewRow.Item("pcs_id_pk") = StavkaObj.ID
            NewRow.Item("pcs_pcz_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Current_Obj.ID)
            NewRow.Item("pcs_ar_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(artikal.id)
            NewRow.Item("ar_naziv") = mod_convert_data_APP_To_DB_Get_TEXT(artikal.naziv)
            NewRow.Item("ar_jmj") = mod_convert_data_APP_To_DB_Get_TEXT(artikal.jmj)
            NewRow.Item("ar_grupa_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(artikal.grupa_id)
            NewRow.Item("ga_name") = mod_convert_data_APP_To_DB_Get_TEXT(artikal.grupa_naziv)
            ' Prices, VAT groups, quantity and charges come from the dialog's CurrentObject, not
            ' from StavkaObj, so the user's edits are what get stored.
            Call SetRow_From_Stavka(NewRow, Form_Stavka.CurrentObject)
            Current_Obj.Result_DTable.Rows.Add(NewRow)

            ' Totals and the grid caption are refreshed after the row is added. The new row is
            ' then selected by its ID, wherever the current sort puts it.
            Call Recalculate_And_Redisplay()
            mod_ultra_grid_SelectRow(UltraGrid_Main, "pcs_id_pk", StavkaObj.ID)
            IsFormDirty = True
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56350820" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub SetRow_From_Stavka(ByVal inRow As DataRow, ByVal inStavka As cls_sklad_ZPC_Stavka)
        ' Shared by add and edit, and it writes the same fourteen columns in both. Prices,
        ' percentages, quantity and charges are stored as they are, while IDs and names go through
        ' the application-to-database converters.
        inRow.Item("pcs_ar_old_price_vpc") = inStavka.Stara_VPC
        inRow.Item("pcs_ar_old_pdv_id") = mod_convert_data_APP_To_DB_Get_INTEGER(inStavka.Stara_PDV_Grupa_ID)
        inRow.Item("gpdv_old_name") = mod_convert_data_APP_To_DB_Get_TEXT(inStavka.Stara_PDV_Grupa_Name)
        inRow.Item("gpdv_old_postotak") = inStavka.Stara_PDV_Grupa_Postotak
        inRow.Item("pcs_ar_old_price_mpc") = inStavka.Stara_MPC

        inRow.Item("pcs_ar_new_price_vpc") = inStavka.Nova_VPC
        inRow.Item("pcs_ar_new_pdv_id") = mod_convert_data_APP_To_DB_Get_INTEGER(inStavka.Nova_PDV_Grupa_ID)
        inRow.Item("gpdv_new_name") = mod_convert_data_APP_To_DB_Get_TEXT(inStavka.Nova_PDV_Grupa_Name)
        inRow.Item("gpdv_new_postotak") = inStavka.Nova_PDV_Grupa_Postotak
        inRow.Item("pcs_ar_new_price_mpc") = inStavka.Nova_MPC

        inRow.Item("pcs_ar_kolicina_skladiste") = inStavka.Kolicina
        inRow.Item("pcs_ar_zaduzenje_vpc") = inStavka.Zaduzenje_VPC
        inRow.Item("pcs_ar_zaduzenje_pdv") = inStavka.Zaduzenje_PDV
        inRow.Item("pcs_ar_zaduzenje_mpc") = inStavka.Zaduzenje_MPC
    End Sub

    Private Function GetStavka_From_ActiveRow() As cls_sklad_ZPC_Stavka
        ' Rebuilds an item from the active grid row's cells. It returns Nothing when no row is
        ' active, and both callers then exit quietly.
        Dim ActRow As UltraGridRow = UltraGrid_Main.ActiveRow
        If ActRow Is Nothing Then Return Nothing

        ' Only the ID, name, unit and group name of the article are filled here. The code, VAT
        ' data and prices of the article stay at their defaults, and the item's old and new values
        ' come from the row instead.
        Dim artikal As New cls_osn_ARTIKAL_Item()
        artikal.id = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("pcs_ar_id_fk").Value)
        artikal.naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ar_naziv").Value)
        artikal.jmj = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ar_jmj").Value)
        artikal.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("ga_name").Value)

        Dim StavkaObj As New cls_sklad_ZPC_Stavka
        StavkaObj.ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("pcs_id_pk").Value)
        StavkaObj.ZPC_ID = Current_Obj.ID
        StavkaObj.ArtikalObj = artikal
        StavkaObj.Stara_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_old_price_vpc").Value)
        StavkaObj.Stara_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("pcs_ar_old_pdv_id").Value)
        StavkaObj.Stara_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("gpdv_old_name").Value)
        StavkaObj.Stara_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("gpdv_old_postotak").Value)
        StavkaObj.Stara_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_old_price_mpc").Value)
        StavkaObj.Nova_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_new_price_vpc").Value)
        StavkaObj.Nova_PDV_Grupa_ID = mod_convert_data_DB_To_APP_Get_INTEGER(ActRow.Cells("pcs_ar_new_pdv_id").Value)
        StavkaObj.Nova_PDV_Grupa_Name = mod_convert_data_DB_To_APP_Get_TEXT(ActRow.Cells("gpdv_new_name").Value)
        StavkaObj.Nova_PDV_Grupa_Postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("gpdv_new_postotak").Value)
        StavkaObj.Nova_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_new_price_mpc").Value)
        StavkaObj.Kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_kolicina_skladiste").Value)
        StavkaObj.Zaduzenje_VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_zaduzenje_vpc").Value)
        StavkaObj.Zaduzenje_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_zaduzenje_pdv").Value)
        StavkaObj.Zaduzenje_MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(ActRow.Cells("pcs_ar_zaduzenje_mpc").Value)
        Return StavkaObj
    End Function

    Private Function GetDataRow_ByID(ByVal in_ID As Integer) As DataRow
        ' Looks up by ID in the table, not the view, skipping deleted rows, which cannot be read.
        ' It returns Nothing when no live row has that ID.
        For Each row As DataRow In Current_Obj.Result_DTable.Rows
            If row.RowState <> DataRowState.Deleted AndAlso mod_convert_data_DB_To_APP_Get_INTEGER(row.Item("pcs_id_pk")) = in_ID Then Return row
        Next
        Return Nothing
    End Function

    Public Sub StartOption_IZMJENA_STAVKE()
        Try
            ' Edits the active row through the same dialog used for adding. On OK the changed
            ' values are written back into the table row with the same ID, so the grid row keeps
            ' its identity and selection.
            Dim StavkaObj As cls_sklad_ZPC_Stavka = GetStavka_From_ActiveRow()
            If StavkaObj Is Nothing Then Exit Sub
            ' Loaded here as well, because an edit can happen before any add has filled the cache.
            If GRUPE_PDV_dtable Is Nothing Then GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA

            Dim Form_Stavka As New frm_Skladiste_ZPC_Stavka
            Form_Stavka.GRUPE_PDV_dtable = GRUPE_PDV_dtable
            Form_Stavka.SetData(StavkaObj)
            Form_Stavka.ShowDialog()
            If Form_Stavka.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' Only the fourteen price, quantity and charge columns are rewritten. The article
            ' columns of the row are left as they were.
            Call SetRow_From_Stavka(GetDataRow_ByID(StavkaObj.ID), Form_Stavka.CurrentObject)
            Call Recalculate_And_Redisplay()
            mod_ultra_grid_SelectRow(UltraGrid_Main, "pcs_id_pk", StavkaObj.ID)
            IsFormDirty = True
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56350821" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prikaz stavke u frm_Skladiste_ZPC_Stavka; ništa iz dijaloga se ne vraća u dokument.
    ''' </summary>
    Public Sub StartOption_DETALJI_STAVKE()
        Try
            Dim StavkaObj As cls_sklad_ZPC_Stavka = GetStavka_From_ActiveRow()
            If StavkaObj Is Nothing Then Exit Sub
            Dim Form_Stavka As New frm_Skladiste_ZPC_Stavka
            Form_Stavka.GRUPE_PDV_dtable = GRUPE_PDV_dtable
            Form_Stavka.SetData(StavkaObj)
            Form_Stavka.ShowDialog()
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56350822" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_BRISI_STAVKU()
        ' Confirms first, then deletes the active row's table row by ID and keeps a nearby row
        ' selected.
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim MsgForm As New frm_Pub_MESSAGEBOX("Brisanje odabrane stavke iz ZPC dokumenta?", Enum_MessageBox.MSG_QUESTION)
            MsgForm.ShowDialog()
            If MsgForm.DialogResult <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' The position is taken before deleting, because after Delete the row leaves the view
            ' and ActiveRow no longer points at it.
            Dim SelRowIndex As Integer = UltraGrid_Main.ActiveRow.Index
            ' DataRow.Delete removes a row added in this session outright and marks a loaded row
            ' as Deleted. Either way, the default view hides it from the grid.
            GetDataRow_ByID(mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("pcs_id_pk").Value)).Delete()
            Call Recalculate_And_Redisplay()
            ' The same position is reselected, clamped to the new last row. Example: with five
            ' rows, deleting index 4 leaves four, and index min(4, 3) = 3 is selected.
            mod_ultra_grid_SelectRow(UltraGrid_Main, Math.Min(SelRowIndex, UltraGrid_Main.Rows.Count - 1))
            IsFormDirty = True
        Catch ex As Exception
            Dim MsgForm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgForm.ShowDialog()
            mod_log_ErrorFileWrite("56350823" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Recalculate_And_Redisplay()
        ' Current_Obj recomputes its totals from the items, then the total labels and the grid
        ' caption are refreshed. Add, edit, delete and posting all go through here.
        Current_Obj.Recalculate_ALL()
        Call Redisplay_Count_Data()
        Call Redisplay_GridHeader()
    End Sub

    ''' <summary>
    ''' Knjiženje: dokument mora imati nadnevak i barem jednu stavku. Sprema se proknjižen (novi
    ''' Insert, postojeći Update) i forma se zatvara bez pitanja.
    ''' </summary>
    Public Sub StartOption_KNJIZENJE()
        Try
            ' The same year-1 test as the header treats an unset date as missing, so a ZPC without
            ' a date cannot be posted.
            If Current_Obj.NadnevakVrijeme.Year = 1 Then
                Dim frm As New frm_Pub_MESSAGEBOX("Knjiženje nije moguće! ZPC dokument nema nadnevak.", Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If
            ' The view count excludes deleted rows, so a document whose items were all deleted
            ' counts as empty.
            If Current_Obj.Result_DView.Count = 0 Then
                Dim frm As New frm_Pub_MESSAGEBOX("Knjiženje nije moguće! ZPC dokument nema stavki.", Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If

            Dim frm2 As New frm_Pub_MESSAGEBOX("Knjiženje ZPC dokumenta?", Enum_MessageBox.MSG_QUESTION)
            frm2.ShowDialog()
            If frm2.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' Totals are recomputed and the posted flag is set before saving, so the stored
            ' document carries both. A new document is inserted here and then takes the returned
            ' object.
            Call Recalculate_And_Redisplay()
            Current_Obj.Proknjizeno = True
            ' If saving throws, the catch below shows the error and the price update never starts.
            ' The form stays open with its changes.
            Call Save_ZPC()

            ' Nove cijene artiklima upisuje knjiženje (kao primka i cjenik), jednom po stavci.
            Dim frm3 As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.ARTIKLI_IZMJENA_CIJENA, var_DatabaseObject, frm_Primka_DBWAIT_IZMJENA_CIJENA, Current_Obj.Result_DView.ToTable)
            frm3.ShowDialog()

            ' Both exit flags are turned off, so the FormClosing raised by the next line neither
            ' asks nor saves a second time as an unposted draft.
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("56350824" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PONISTI_ZPC()
        ' Cancels the whole ZPC after confirmation. A document that was never saved (ID -1) has
        ' nothing in the database, so the form simply closes.
        Try
            Dim frm As New frm_Pub_MESSAGEBOX("Poništavanje ZPC dokumenta?", Enum_MessageBox.MSG_QUESTION)
            frm.ShowDialog()
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            If Current_Obj.ID <> -1 Then
                ' ZPC primke se prvo odvaja od primke, kao kod ponovnog knjiženja primke.
                If Current_Obj.Dokument_ID <> -1 Then var_DatabaseObject.DBase_Skladiste_Set_PRIMKA_ZPC(Current_Obj.Dokument_ID, -1)
                var_DatabaseObject.DBase_Skladiste_Delete_ZPC(Current_Obj.ID)
            End If

            ' Both flags off, so closing does not ask and does not save the document back as a
            ' draft.
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("56350825" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Izlaz iz unosa sprema nacrt (neproknjižen) samo kad je nešto promijenjeno i poruka izlaza
    ''' traži spremanje.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try
            ' All three guards must pass. The save also needs a change since Load and an exit
            ' setting other than EXIT_BEZ_SNIMANJA_PROMJENA; otherwise nothing is stored.
            If NeedToSaveOnExit = False Then Exit Sub
            If Me.IsFormDirty = False Then Exit Sub
            If enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA Then Exit Sub

            ' The draft is saved with fresh totals and explicitly marked unposted, even if the
            ' loaded document had a different flag.
            Current_Obj.Recalculate_ALL()
            Current_Obj.Proknjizeno = False
            Call Save_ZPC()
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("56350826" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Save_ZPC()
        ' ID -1 marks a document not yet in the database. The insert's returned object replaces
        ' Current_Obj, so a later save on this form takes the update branch.
        If Current_Obj.ID = -1 Then
            Current_Obj = var_DatabaseObject.DBase_Skladiste_Insert_ZPC(Current_Obj)
        Else
            var_DatabaseObject.DBase_Skladiste_Update_ZPC(Current_Obj)
        End If
    End Sub
#End Region

#Region "ISPIS"
    Public Sub StartOption_PRINT()
        ' Shows the output choice. Only indexes 1 to 5 lead to an action, and any other value, as
        ' after closing the chooser without a choice, does nothing.
        Try
            Dim frm As New frm_Pub_PRINT_SELECT
            frm.ShowDialog()
            ' The form is repainted and pending messages are processed, so the area under the
            ' closed chooser is redrawn before a possibly slow print or export starts.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            Select Case frm.v_Selected_Index
                Case 1 : Call StartOption_PRINT_POS()
                Case 2 : Call StartOption_PRINT_A4()
                Case 3 : Call StartOption_CREATE_PDF()
                Case 4 : Call StartOption_CREATE_EXCEL()
                Case 5 : Call StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("3340788000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print gets the configured POS printer and the retail total, then the ZPC
            ' document with its print index.
            Dim frm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Current_Obj.Count_Zaduzenje_UKUPNO)
            frm.SetPrintObjectAndIndex(Current_Obj, Enum_PrintIndex.PRINT_SKLADISTE_ZPC)
            frm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3340788001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        ' The A4 print gets the document and print index before ShowDialog, so the dialog opens
        ' with the report already started.
        Try
            Dim frm As New frm_Pub_PRINT_A4
            frm.StartPrint(Current_Obj, Enum_PrintIndex.PRINT_SKLADISTE_ZPC)
            frm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3340788002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Function Get_ReportFileName() As String
        ' Builds the name shared by the PDF, Excel and e-mail outputs: the trimmed
        ' business-premises and device values from the fiscal settings, the ZPC title and the
        ' document number. Example: "P1" and " 2 " with number 15 give "P1_2 " followed by the
        ' title, a space and "15".
        Return varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & strMAIN_ZPC & " " & Current_Obj.Broj
    End Function

    Public Sub StartOption_CREATE_PDF()
        Try
            ' Failures here are shown to the user as well as logged, unlike the two print options
            ' above, which only log.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_ZPC, Get_ReportFileName(), Current_Obj)
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("3340788003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' The export also receives the grid in addition to the document.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_ZPC, Get_ReportFileName(), Current_Obj, UltraGrid_Main)
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("3340788004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try
            ' Uses the same report index and file name as the PDF export.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_ZPC, Get_ReportFileName(), Current_Obj)
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("3340788005" & vbCrLf & ex.ToString)
        End Try
    End Sub
#End Region

End Class
