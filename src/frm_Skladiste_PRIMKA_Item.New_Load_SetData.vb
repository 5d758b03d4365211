' Displays one cls_sklad_PRIMKA_Item document in either a read-only or an edit mode, chosen by
' enum_FormMode, and lets the user act on it with function keys. SetData stores the object in
' Current_Obj, copies its fields into labels and binds the grid to its item view.
' GetActualPrimkaObjectForDataBase reverses that, parsing the label texts back into the same
' object. Load sets captions, applies the mode's view, recalculates totals and then clears the
' dirty flag. FormClosing uses that flag to decide whether to ask before the form closes, and
' every method logs exceptions with its own numeric code instead of rethrowing.
Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first because Display_GUI and the border-style choice both
    ''' work on controls it creates.
    ''' </summary>
    Public Sub New()
        Try
            ' Ovaj poziv je potreban za dizajnera.
            InitializeComponent()

            ' Dodajte sve inicijalizacije nakon poziva komponentiInitializeComponent().
            Call Display_GUI()

            '-------------------------------------------------------------------------------------
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                ' With the toolbar-on-forms option on, the form keeps a fixed single border;
                ' otherwise it is borderless.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
            '-------------------------------------------------------------------------------------
        Catch ex As Exception
            ' Each method in this form logs under its own distinct code followed by the full
            ' exception text, so a log entry can be traced to the method that failed.
            Call mod_log_ErrorFileWrite("85201000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'Public Variable
    '-----------------------------------------------------
    Public NeedToSaveOnExit As Boolean = True
    ''' <summary>
    ''' When False, FormClosing skips the confirmation entirely, even for a dirty form in edit mode.
    ''' </summary>
    Public NeedMsgBoxOnExit As Boolean = True
    Private ValidationDbl As Double = 0
    ''' <summary>
    ''' Load resets this to False after all initial filling and recalculation, so setting up the
    ''' form does not count as a change; FormClosing compares it with True to decide whether to
    ''' prompt.
    ''' </summary>
    Private IsFormDirty As Object = False

    'Private variable
    '-----------------------------------------------------
    Private var_ListView_Index As Integer = 0

    ''' <summary>
    ''' Order matters: captions and the window title are set first, then the mode-specific view,
    ''' then totals and the grid header; only after all of that is the dirty flag cleared.
    ''' </summary>
    Private Sub frm_adminSklad_PrimkeDetails_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Call SetAllStaticStrings()
            '---------------------------------------------------------------
            Select Case enum_FormMode
                ' Any mode other than these two leaves the view setup untouched.
                Case Enum_DialogMode.VIEW_READONLY
                    Call SetView_READ_ONLY()
                Case Enum_DialogMode.VIEW_EDIT
                    Call SetView_EDIT()
            End Select
            '---------------------------------------------------------------
            Call RecalculateAndRedisplay_Count_Data()
            Call Redisplay_GridHeader()
            ' Must come after the recalculation above, otherwise the setup work itself could leave
            ' the form marked as changed.
            IsFormDirty = False
            ' Calls the resize handler directly with Nothing for both arguments so the bottom
            ' buttons are laid out once at the initial size.
            Call Panel_Bottom_Buttons_Resize(Nothing, Nothing)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The prompt appears only when the form is not read-only, NeedMsgBoxOnExit is True and
    ''' IsFormDirty is True. For example, in edit mode with unsaved changes and enum_ExitPoruka
    ''' equal to EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO, the first message is shown; any other value
    ''' shows the second. Either way, OK runs StartOption_EXIT and lets the close proceed.
    ''' </summary>
    Private Sub frm_adminSklad_PrimkeDetails_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                If NeedMsgBoxOnExit Then
                    If IsFormDirty = True Then
                        If enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO Then
                            Dim frm As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.frm_Primka_AskToExit_PORUKA_SNIMANJE_ALI_NIJE_PROKNJIZENO, Enum_MessageBox.MSG_QUESTION)
                            frm.ShowDialog()
                            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                                Call StartOption_EXIT()
                            Else
                                ' Cancelling the close keeps the form open with its data intact.
                                ' This applies even after Escape has set DialogResult.
                                e.Cancel = True
                                Exit Sub
                            End If
                        Else
                            Dim frm As New frm_Pub_MESSAGEBOX(mod_LANGUAGE.frm_Primka_AskToExit_PORUKA_BEZ_SNIMANJA_PROMJENA, Enum_MessageBox.MSG_QUESTION)
                            frm.ShowDialog()
                            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                                Call StartOption_EXIT()
                            Else
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------
    Private Sub frm_adminSklad_PrimkeDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In WinForms a form-level KeyDown sees keys pressed while a child control has focus only
        ' if KeyPreview is enabled.
        Try
            ' The same key can mean different things per mode. F11 opens the calendar in read-only
            ' mode but the totals in edit mode, and editing keys such as F5, F6 and F8 act only in
            ' edit mode.
            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                Select Case e.KeyCode
                    Case Keys.F1 : Call StartOption_PRIKAZ()
                    Case Keys.F2 : Call StartOption_REDOSLIJED()
                    Case Keys.F7 : Call StartOption_PRINT()
                    Case Keys.F9 : Call StartOption_PRINT_NALJEPNICA()
                    Case Keys.F10 : Call memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : Call memFrm_Calendar.ShowDialog()
                    Case Keys.Escape
                        ' Setting DialogResult on a modal form closes it. Because the mode is
                        ' read-only, FormClosing then skips the confirmation.
                        NeedToSaveOnExit = False
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Exit Sub
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                    Case Keys.F8
                End Select
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                Select Case e.KeyCode
                    Case Keys.F1 : Call StartOption_PRIKAZ()
                    Case Keys.F2 : Call StartOption_REDOSLIJED()
                    Case Keys.F4 : Call StartOption_IZMJENA_ZAGLAVLJA()
                    Case Keys.F5 : Call StartOption_ADD_ARTIKAL()
                    Case Keys.F6 : Call StartOption_IZMJENA_ARTIKAL()
                    Case Keys.F8 : Call StartOption_BRISI_ARTIKAL()
                    Case Keys.F12 : Call StartOption_PONISTI_PRIMKU()
                    Case Keys.F10 : Call memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : Call StartOption_TOTALS()
                    Case Keys.F9 : Call StartOption_KNJIZENJE()
                    ' Return opens the selected item's details only in edit mode.
                    Case Keys.Return : Call StartOption_DETALJI_STAVKE()
                    Case Keys.Escape
                        ' In edit mode Escape marks the form for saving. The close still passes
                        ' through FormClosing, which can cancel it if the user declines the
                        ' prompt.
                        NeedToSaveOnExit = True
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Exit Sub
                    Case Keys.F3
                    Case Keys.F7
                End Select
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '-----------------------------------------------------------------------
    Public Sub SetAllStaticStrings()
        ' Captions come from shared string variables, and some are reused: lbl_Stat_5 and
        ' lbl_Stat_13 both get str_PT_PDV, and lbl_Stat_12 and lbl_Stat_17 both get
        ' str_PT_OSNOVICA.
        Try
            Me.lbl_Stat_1.Text = str_PT_BROJ_PRIMKE
            Me.lbl_Stat_2.Text = str_PT_DOBAVLJAC
            Me.lbl_Stat_3.Text = str_PT_DATUM_PRIMKE
            Me.lbl_Stat_4.Text = str_PT_IZNOS
            Me.lbl_Stat_5.Text = str_PT_PDV
            Me.lbl_Stat_6.Text = str_PT_DATUM_KNJIZENJA
            Me.lbl_Stat_7.Text = str_PT_NAPOMENA
            Me.lbl_Stat_8.Text = str_PT_UKUPNO
            Me.lbl_Stat_9.Text = str_PT_DATUM_DOSPIJECA
            Me.lbl_Stat_10.Text = str_PT_SISTEMSKI_BROJ
            '--------------------------------------------------
            Me.lbl_Stat_12.Text = str_PT_OSNOVICA
            Me.lbl_Stat_13.Text = str_PT_PDV
            '--------------------------------------------------------
            Me.lbl_Stat_17.Text = str_PT_OSNOVICA
            '--------------------------------------------------------
            Me.lbl_Stat_20.Text = str_PT_STORNO_OZNAKA
            Me.lbl_Stat_21.Text = str_PT_STORNO_SIST_BROJ
            Me.lbl_Stat_22.Text = str_PT_STORNO_BROJ
            '----------------------------------------
            Me.lbl_Stat_23.Text = str_PT_VPC_ZADUZENJE
            Me.lbl_Stat_24.Text = str_PT_PDV_ZADUZENJE
            Me.lbl_Stat_25.Text = str_PT_MPC_ZADUZENJE
            '----------------------------------------
            Me.lbl_Stat_26.Text = str_PT_ZPC_DOKUMENT
            Me.lbl_Stat_27.Text = str_PT_UK_POV_NAK
            Me.lbl_Stat_28.Text = str_PT_STATUS
            Me.lbl_Stat_29.Text = str_PT_UK_MARZA
            '---------------------------------------
            UltraButton_Redoslijed.Text = str_Btn_RED
            UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            UltraButton_PonistiPrimku.Text = str_Btn_PONISTI_PRIMKU
            UltraButton_KnjizenjePrimke.Text = str_Btn_UnosUSistem
            UltraButton_UpisStavke.Text = str_Btn_UnosStavke
            UltraButton_IzmjenaStavke.Text = str_Btn_IzmjenaStavke
            UltraButton_BrisanjeStavke.Text = str_Btn_BrisanjeStavke
            UltraButton_DetaljiStavke.Text = str_Btn_DetaljiStavke
            UltraButton_IzmjenaZaglavlja.Text = str_Btn_DefinicijaZaglavlja
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_Tisak_Naljepnica.Text = str_Btn_ISPIS_NALJEPNICA
            UltraButton_Totals.Text = str_Btn_UKUPNO
            '------------------------
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = frm_Primka_MainLabel_PREGLED_PRIMKE
                    ' A config value of 0 selects the plain caption for lbl_main, and any other
                    ' value selects the _KALKULACIJE variant. The window title always uses the
                    ' plain caption.
                    If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = 0 Then
                        Me.lbl_main.Text = frm_Primka_MainLabel_PREGLED_PRIMKE
                    Else : Me.lbl_main.Text = frm_Primka_MainLabel_PREGLED_PRIMKE_KALKULACIJE
                    End If
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = frm_Primka_MainLabel_KREIRANJE_PRIMKE
                    If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = 0 Then
                        Me.lbl_main.Text = frm_Primka_MainLabel_KREIRANJE_PRIMKE
                    Else : Me.lbl_main.Text = frm_Primka_MainLabel_KREIRANJE_PRIMKE_KALKULACIJE
                    End If
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '-----------------------------------------------------------------------
    Public Sub SetData(ByVal InObj As cls_sklad_PRIMKA_Item)
        Try
            ' Keeps a reference to the passed object rather than a copy of its fields, so
            ' GetActualPrimkaObjectForDataBase later writes back into this same instance.
            Current_Obj = InObj
            '----------------------------------------------------
            lbl_sys_broj.Text = Current_Obj.RedniBrojUSistemu
            lbl_broj.Text = Current_Obj.Broj
            ' A True status shows str_DA and anything else shows str_NE.
            If Current_Obj.Status = True Then
                lbl_status.Text = str_DA
            Else
                lbl_status.Text = str_NE
            End If
            lbl_dobavljac.Text = Current_Obj.Dobavljac.Naziv
            lbl_dobavljac_id.Text = Current_Obj.Dobavljac.ID
            ' Year 1 is the default, unset Date value, so an unset date shows as blank instead of
            ' 01.01.0001.
            If Current_Obj.Time.Year = 1 Then
                lbl_datum.Text = ""
            Else
                lbl_datum.Text = Current_Obj.Time.ToString("dd.MM.yyyy")
            End If
            If Current_Obj.Time_Knjizenja.Year = 1 Then
                lbl_datumKnjizenja.Text = ""
            Else
                ' Posting time is shown with hours and minutes, unlike the date-only document and
                ' due dates.
                lbl_datumKnjizenja.Text = Current_Obj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm")
            End If
            '---------------------------------------------------------------------------------------
            If Current_Obj.Time_Dospijece.Year = 1 Then
                lbl_datumDospijeca.Text = ""
            Else
                lbl_datumDospijeca.Text = Current_Obj.Time_Dospijece.ToString("dd.MM.yyyy")
            End If
            lbl_napomena.Text = Current_Obj.Napomena
            ' A Storno_ID of -1 means there is no reversal link. The labels are cleared explicitly
            ' so values from a previous SetData call do not linger.
            If Current_Obj.Storno_ID <> -1 Then
                lbl_storno_sign.Text = Current_Obj.StornoSign
                lbl_storno_sys_broj.Text = Current_Obj.Storno_pr_sys_broj
                lbl_storno_broj.Text = Current_Obj.Storno_pr_broj
            Else
                lbl_storno_sign.Text = ""
                lbl_storno_sys_broj.Text = ""
                lbl_storno_broj.Text = ""
            End If
            ' The same -1 convention applies here: without a ZPC document, the label is blanked.
            If Current_Obj.ZPC_ID <> -1 Then
                lbl_ZPC_dokument.Text = Current_Obj.ZPC_Broj
            Else
                lbl_ZPC_dokument.Text = ""
            End If
            '-----------------------------------
            lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
            ' The format "####,##0.00" groups thousands and always shows two decimals with at
            ' least one integer digit. For example, 1234.5 becomes "1,234.50" and 0 becomes
            ' "0.00", with the separators following the current culture.
            lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
            lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")
            lbl_Count_NETTO.Text = Current_Obj.Iznos_Count_Netto.ToString("####,##0.00")
            lbl_Count_PDV.Text = Current_Obj.Iznos_Count_PDV.ToString("####,##0.00")
            lbl_Count_TOTAL.Text = Current_Obj.Iznos_Count_Total.ToString("####,##0.00")
            lbl_Count_Offset_NETTO.Text = Current_Obj.Iznos_Offset_Netto.ToString("####,##0.00")
            lbl_Count_Offset_PDV.Text = Current_Obj.Iznos_Offset_PDV.ToString("####,##0.00")
            lbl_Count_Offset_TOTAL.Text = Current_Obj.Iznos_Offset_Total.ToString("####,##0.00")
            lbl_Count_Pov_Naknada.Text = Current_Obj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00")
            lbl_count_zaduzenje_VPC.Text = Current_Obj.Iznos_Zaduzenje_Netto.ToString("####,##0.00")
            lbl_count_zaduzenje_PDV.Text = Current_Obj.Iznos_Zaduzenje_PDV.ToString("####,##0.00")
            lbl_count_zaduzenje_MPC.Text = Current_Obj.Iznos_Zaduzenje_Total.ToString("####,##0.00")
            lbl_Count_MARZA.Text = Current_Obj.Iznos_MARZA.ToString("####,##0.00")
            '----------------------------------
            UltraGrid_Main.DataSource = Current_Obj.ArtikliList_DView
            ' The sort index is reset to 0 after binding, so every SetData call shows the grid in
            ' the first sort order before Apply_GridListSort and the header refresh.
            Current_Obj.SortBy_Index = 0
            Call Apply_GridListSort()
            Call Redisplay_GridHeader()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the object from what the labels currently show, not from separate edit fields.
    ''' Amounts are whatever mod_convert_data_STRING_To_DOUBLE makes of the two-decimal text, so
    ''' precision beyond the two decimals written by SetData is not restored. The object returned is
    ''' the same instance held in Current_Obj.
    ''' </summary>
    Public Function GetActualPrimkaObjectForDataBase() As cls_sklad_PRIMKA_Item
        Try
            Current_Obj.Broj = lbl_broj.Text.Trim
            ' CInt throws on empty or non-numeric text. That aborts the remaining assignments and
            ' jumps to the Catch branch.
            Current_Obj.Dobavljac.ID = CInt(lbl_dobavljac_id.Text)
            Current_Obj.Dobavljac.Naziv = lbl_dobavljac.Text
            Current_Obj.Napomena = lbl_napomena.Text.Trim
            Current_Obj.Iznos_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_netto.Text)
            Current_Obj.Iznos_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_pdv.Text)
            Current_Obj.Iznos_Total = mod_convert_data_STRING_To_DOUBLE(lbl_ukupno.Text)
            Current_Obj.Iznos_Count_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_Count_NETTO.Text)
            Current_Obj.Iznos_Count_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_Count_PDV.Text)
            Current_Obj.Iznos_Count_Total = mod_convert_data_STRING_To_DOUBLE(lbl_Count_TOTAL.Text)
            Current_Obj.Iznos_Offset_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Offset_NETTO.Text)
            Current_Obj.Iznos_Offset_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Offset_PDV.Text)
            Current_Obj.Iznos_Offset_Total = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Offset_TOTAL.Text)
            Current_Obj.Iznos_Zaduzenje_PovNaknada = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Pov_Naknada.Text)
            Current_Obj.Iznos_Zaduzenje_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_count_zaduzenje_VPC.Text)
            Current_Obj.Iznos_Zaduzenje_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_count_zaduzenje_PDV.Text)
            Current_Obj.Iznos_Zaduzenje_Total = mod_convert_data_STRING_To_DOUBLE(lbl_count_zaduzenje_MPC.Text)
            Current_Obj.Iznos_MARZA = mod_convert_data_STRING_To_DOUBLE(lbl_Count_MARZA.Text)
            '-----------------
            GetActualPrimkaObjectForDataBase = Current_Obj
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201006" & vbNewLine & ex.ToString)
            ' The Catch branch still returns Current_Obj. After a mid-way failure, such as a
            ' non-numeric supplier ID, the object comes back with only the fields assigned before
            ' the failing line updated.
            GetActualPrimkaObjectForDataBase = Current_Obj
        End Try
    End Function

End Class
