' Lists records of one kind, chosen by enum_FormSelectMediumEditData (TVRTKE, DOBAVLJACI,
' MJESTA_OTPREME, ARTIKLI, GRUPE_ARTIKALA or NARUCITELJI), in a grid, starts entry, change,
' delete, detail or barcode actions by function key, and returns the chosen row. SetData is
' expected before the form loads, because Load sorts, filters and counts the view that SetData
' stores in Var_Current_DView and binds to the grid. Every per-kind Select Case keys on the same
' enum value, so sort column, visible buttons, captions and key handlers stay in step. Enter
' stores the active row in sel_Row and returns OK, and Escape returns Cancel. Each method catches
' its own exceptions and logs them with its own numeric prefix, so a failed step is logged rather
' than raised to the caller.
Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its DataSource is the same DataView object as Var_Current_DView, so any Sort or RowFilter
    ''' set on that view changes both what the grid shows and its Rows.Count.
    ''' </summary>
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

    Public Sub New()
        MyBase.New()
        Try
            InitializeComponent()

            ' The constructor runs before SetData can be called, so nothing here can rely on grid
            ' data.
            lbl_search.Text = ""
            Display_GUI()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One Try covers every step, so an exception in an early step skips the rest of Load,
    ''' including the button hiding and the filter reset.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '2. resize form
            Panel_Bottom_Buttons_Resize(Nothing, Nothing)

            '3. caption stats labels...
            DisplayGridHeaderText()

            SetGridSort()

            SetAllStaticStrings()

            '4. onemoguci (makni) buttone funkcionalnosti na list formi tipa listMedium_Edit
            Select Case enum_FormSelectMediumEditData
                ' UltraButton_SearchBarCode stays visible only for ARTIKLI and for kinds reaching
                ' Case Else, and UltraButton_DETALJI is hidden for MJESTA_OTPREME and
                ' GRUPE_ARTIKALA, the two kinds with no F9 handler.
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                    UltraButton_SearchBarCode.Visible = False
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                    UltraButton_SearchBarCode.Visible = False
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                    UltraButton_DETALJI.Visible = False
                    UltraButton_SearchBarCode.Visible = False
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI

                Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    UltraButton_DETALJI.Visible = False
                    UltraButton_SearchBarCode.Visible = False
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                    UltraButton_SearchBarCode.Visible = False
                Case Else


            End Select


            'ispraznimo grid jer je na detaljima filter bio na search u (Var_CURRENT_DVIEW)

            If varConfig_ADVANCED_SEARCH Then

                ' An empty RowFilter shows every row of the view again, so a search filter left
                ' from a detail screen no longer hides rows here. The header is refreshed because
                ' the count changes, e.g. from (3) back to (120).
                Var_Current_DView.RowFilter = ""
                DisplayGridHeaderText()

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087001" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' F5 starts entry, F6 change, F8 delete, F9 details and F2 barcode search for the current
    ''' kind, and a kind with no branch makes the key do nothing.
    ''' </summary>
    Private Sub frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Try

            Select Case e.KeyCode


                Case Keys.F5 'new

                    Select Case enum_FormSelectMediumEditData
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                            StartOption_TVRTKE_UNOS()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                            StartOption_DOBAVLJACI_UNOS()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                            StartOption_MJESTA_OTPREME_UNOS()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                            StartOption_ARTIKLI_UNOS()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                            StartOption_GRUPA_ARTIKALA_UNOS()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                            StartOption_NARUCITELJI_UNOS()
                        Case Else


                    End Select

                Case Keys.F6 'change

                    Select Case enum_FormSelectMediumEditData
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                            StartOption_TVRTKE_IZMJENA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                            StartOption_DOBAVLJACI_IZMJENA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                            StartOption_MJESTA_OTPREME_IZMJENA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                            StartOption_ARTIKLI_IZMJENA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                            StartOption_GRUPA_ARTIKALA_IZMJENA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                            StartOption_NARUCITELJI_IZMJENA()
                        Case Else


                    End Select

                Case Keys.F8 'delete

                    Select Case enum_FormSelectMediumEditData
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                            StartOption_TVRTKE_BRISANJE()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                            StartOption_DOBAVLJACI_BRISANJE()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                            StartOption_MJESTA_OTPREME_BRISANJE()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                            StartOption_ARTIKLI_BRISANJE()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                            StartOption_GRUPA_ARTIKALA_BRISANJE()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                            StartOption_NARUCITELJI_BRISANJE()
                        Case Else


                    End Select

                ' There is no branch for MJESTA_OTPREME or GRUPE_ARTIKALA, matching the DETALJI
                ' button that Load hides for them.
                Case Keys.F9

                    Select Case enum_FormSelectMediumEditData
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                            StartOption_TVRTKE_PREGLED_PODATAKA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                            StartOption_DOBAVLJACI_PREGLED_PODATAKA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                            StartOption_ARTIKLI_PREGLED_PODATAKA()
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                            StartOption_NARUCITELJI_PREGLED_PODATAKA()
                        Case Else


                    End Select

                ' Only ARTIKLI gets barcode search, matching the F2 hint that SetAllStaticStrings
                ' adds only for that kind.
                Case Keys.F2

                    Select Case enum_FormSelectMediumEditData
                        Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                            StartOption_SEARCH_BY_BARCODE()
                        Case Else


                    End Select

                Case Keys.Enter

                    If UltraGrid_Main.ActiveRow IsNot Nothing Then 'mora biti da ima rekorda!!!! inace null-pojnter exception
                        ' sel_Row holds the chosen row once OK is returned, and setting
                        ' DialogResult on a modally shown form closes it.
                        sel_Row = UltraGrid_Main.ActiveRow
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    End If

                Case Keys.Escape
                    ' Cancel leaves sel_Row as it was.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

                ' F3, F4 and F7 are matched but have no action.
                Case Keys.F3

                Case Keys.F4

                Case Keys.F7

            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087002" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Stores the view and binds the grid to that same object, so later sort and filter changes act
    ''' on the rows the user sees.
    ''' </summary>
    Public Sub SetData(ByVal in_DView As DataView)
        Try
            Var_Current_DView = in_DView
            UltraGrid_Main.DataSource = Var_Current_DView
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087003" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Sets one ascending sort column per kind, e.g. ARTIKLI sorts by ar_naziv, while Case Else
    ''' leaves the existing sort. If no view has been set yet, assigning Sort raises an exception,
    ''' which is caught and logged.
    ''' </summary>
    Public Sub SetGridSort()
        Try
            Select Case enum_FormSelectMediumEditData
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                    Var_Current_DView.Sort = "tv_ime"
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                    Var_Current_DView.Sort = "do_name"
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                    Var_Current_DView.Sort = "mo_oznaka"
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                    Var_Current_DView.Sort = "ar_naziv"
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    Var_Current_DView.Sort = "ga_name"
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                    Var_Current_DView.Sort = "na_ime"
                Case Else


            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087004" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub DisplayGridHeaderText()
        Try
            ' Shows the caption followed by the grid's current row count, e.g. " (25)" for 25
            ' rows. It must be called again after any filter change, as Load does after clearing
            ' RowFilter.
            Me.UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " (" & UltraGrid_Main.Rows.Count & ")"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087005" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the form caption, labels and button texts from string variables, then adjusts them for
    ''' the current kind.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_frm_SelListMedium_Caption
            lbl_stat1.Text = str_frm_SelListMediumEdit_Lbl_Stat_1
            lab_F_options_1.Text = str_frm_SelListMediumEdit_Foption_2
            lab_F_options_2.Text = str_frm_SelListMediumEdit_Foption_3

            ' This must come after the lab_F_options_1 assignment above, since it prepends the F2
            ' hint to that text instead of replacing it.
            If enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.ARTIKLI Then
                lab_F_options_1.Text = "F2 - Barkod pretraga    " & lab_F_options_1.Text
            End If

            UltraButton_UPIS.Text = str_Btn_UnosStavke
            UltraButton_IZMJENA.Text = str_Btn_IzmjenaStavke
            UltraButton_BRISI.Text = str_Btn_BrisanjeStavke
            UltraButton_DETALJI.Text = str_Btn_DetaljiStavke


            ' The DETALJI text is blanked for the two kinds whose button Load hides. Only ARTIKLI,
            ' whose barcode button Load leaves visible, gets a barcode button caption.
            Select Case enum_FormSelectMediumEditData
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                    UltraButton_DETALJI.Text = ""
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                    UltraButton_SearchBarCode.Text = str_Btn_PRETRAGA_PO_BAR_KODU
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    UltraButton_DETALJI.Text = ""
                Case Else


            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087006" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
