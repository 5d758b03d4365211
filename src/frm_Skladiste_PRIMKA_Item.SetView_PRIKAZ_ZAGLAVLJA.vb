' Sets how the receipt item form looks and routes its button clicks. Two grid layouts first hide
' every band-0 column and then show and size a fixed set of columns. Two view modes set which
' touch-mode buttons are visible and which hint texts the labels show. One shared click handler
' picks a StartOption_ routine by the clicked button's Name. Those routines share Current_Obj,
' var_ListView_Index and IsFormDirty with the rest of the class. Each routine catches its own
' exceptions and logs them with a fixed code string; the option routines also show the error text
' in a message box.
Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

#Region "OPTIONS"

    ''' <summary>
    ''' Second grid layout, with 14 visible columns and a wide name column (170) for easier reading.
    ''' Any column not named below stays hidden, so a new column added to the data source will not
    ''' appear here until it is added to this list.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_2()
        Try
            Dim indx As Integer
            ' The hide-all pass must come before the unhide lines; otherwise columns left visible
            ' by a previous layout would stay on screen after switching.
            For indx = 0 To UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count - 1 Step 1
                UltraGrid_Main.DisplayLayout.Bands.Item(0).Columns(indx).Hidden = True
            Next
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_old_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_kolicina").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_old_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_old_mpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_percent").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_ukupno").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_calc_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_mpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_pov_naknada").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_pdv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_mpc").Hidden = False

            ' Widths are set only for the columns made visible; hidden columns keep whatever width
            ' they had before.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 170
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_kolicina").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_old_name").Width = 64
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_old_vpc").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_old_mpc").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_percent").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_ukupno").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_calc_name").Width = 64
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_vpc").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_mpc").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_pov_naknada").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_vpc").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_pdv").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_mpc").Width = 60

        Catch ex As Exception
            ' Layout errors are only written to the error log, with no message to the user, so a
            ' failed layout shows up as a partly applied column set.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110024" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Third layout, with 17 visible columns. It adds the article code, the purchase price with
    ''' discount and the document totals, and drops the old and calculated tax-name and old price
    ''' columns of layout 2. Widths are narrower (name 120 instead of 170) so the extra columns fit.
    ''' </summary>
    Sub UltraGrid_Main_SETVIEW_3()
        Try
            Dim indx As Integer
            For indx = 0 To UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count - 1 Step 1
                UltraGrid_Main.DisplayLayout.Bands.Item(0).Columns(indx).Hidden = True
            Next
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_kolicina").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_cijena_vpc_osn").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_rabat").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_cijena_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_pov_naknada").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_osnovica").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_pdv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_ukupno").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_percent").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_ukupno").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_mpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_pdv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_mpc").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 34
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 120
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_kolicina").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_cijena_vpc_osn").Width = 56
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_rabat").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_ar_cijena_vpc").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_pov_naknada").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_osnovica").Width = 54
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_pdv").Width = 45
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_tot_ukupno").Width = 54
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_percent").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_marza_ukupno").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_vpc").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_calc_mpc").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_vpc").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_pdv").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ps_zaduzenje_mpc").Width = 60

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520113424" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Button visibility changes only when the program type is TOUCH; other program types keep
    ''' their current button visibility, but both hint labels are updated in every case. In
    ''' read-only mode, sort order, print, label print and cancel stay visible, and every button
    ''' that edits the receipt is hidden.
    ''' </summary>
    Sub SetView_READ_ONLY()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                UltraButton_Redoslijed.Visible = True
                UltraButton_PonistiPrimku.Visible = False
                UltraButton_KnjizenjePrimke.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_DetaljiStavke.Visible = False
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_IzmjenaZaglavlja.Visible = False
                UltraButton_Totals.Visible = False
                UltraButton_Tisak.Visible = True
                UltraButton_Tisak_Naljepnica.Visible = True
                UltraButton_Cancel.Visible = True
            End If
            lbl_F_opt_1.Text = frm_Primka_F_Option_ReadOnly1
            lbl_F_opt_2.Text = frm_Primka_F_Option_ReadOnly2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110025" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edit mode is the mirror of SetView_READ_ONLY: editing, posting, totals and header buttons
    ''' are shown and both print buttons are hidden. Sort order and cancel are visible in both
    ''' modes, so only these two need no change when switching.
    ''' </summary>
    Sub SetView_EDIT()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                UltraButton_Redoslijed.Visible = True
                UltraButton_PonistiPrimku.Visible = True
                UltraButton_KnjizenjePrimke.Visible = True
                UltraButton_UpisStavke.Visible = True
                UltraButton_IzmjenaStavke.Visible = True
                UltraButton_DetaljiStavke.Visible = True
                UltraButton_BrisanjeStavke.Visible = True
                UltraButton_IzmjenaZaglavlja.Visible = True
                UltraButton_Totals.Visible = True
                UltraButton_Tisak.Visible = False
                UltraButton_Tisak_Naljepnica.Visible = False
                UltraButton_Cancel.Visible = True
            End If
            lbl_F_opt_1.Text = frm_Primka_F_Option_Edit1
            lbl_F_opt_2.Text = frm_Primka_F_Option_Edit2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110026" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' One handler for all thirteen action buttons, dispatching on the control's Name string. If a
    ''' button is renamed in the designer, no Case matches and the click silently does nothing. The
    ''' Handles list and the Case list must be kept in step.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        UltraButton_Prikaz.Click, UltraButton_PonistiPrimku.Click, UltraButton_UpisStavke.Click, _
        UltraButton_KnjizenjePrimke.Click, UltraButton_IzmjenaZaglavlja.Click, _
        UltraButton_IzmjenaStavke.Click, UltraButton_BrisanjeStavke.Click, UltraButton_Tisak.Click, _
        UltraButton_Redoslijed.Click, UltraButton_Cancel.Click, UltraButton_DetaljiStavke.Click, _
        UltraButton_Totals.Click, UltraButton_Tisak_Naljepnica.Click
        Try
            Dim obj_Sender As Infragistics.Win.Misc.UltraButton
            ' The implicit conversion from Object relies on late binding. A sender that is not an
            ' UltraButton throws here, and the exception is caught and logged below.
            obj_Sender = sender

            Select Case obj_Sender.Name

                Case "UltraButton_Redoslijed"
                    StartOption_REDOSLIJED()

                Case "UltraButton_Prikaz"
                    StartOption_PRIKAZ()

                Case "UltraButton_PonistiPrimku"
                    StartOption_PONISTI_PRIMKU()

                Case "UltraButton_KnjizenjePrimke"
                    StartOption_KNJIZENJE()

                Case "UltraButton_UpisStavke"
                    StartOption_ADD_ARTIKAL()

                Case "UltraButton_IzmjenaStavke"
                    StartOption_IZMJENA_ARTIKAL()

                Case "UltraButton_DetaljiStavke"
                    StartOption_DETALJI_STAVKE()

                Case "UltraButton_BrisanjeStavke"
                    StartOption_BRISI_ARTIKAL()

                Case "UltraButton_IzmjenaZaglavlja"
                    StartOption_IZMJENA_ZAGLAVLJA()

                Case "UltraButton_Tisak"
                    StartOption_PRINT()

                Case "UltraButton_Tisak_Naljepnica"
                    StartOption_PRINT_NALJEPNICA()

                Case "UltraButton_Totals"
                    StartOption_TOTALS()

                ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                ' Cancel to the caller.
                Case "UltraButton_Cancel"
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110027" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The four scroll buttons share one handler. The button's Name is passed as the direction to
    ''' mod_ultra_grid_NavigateBtnPresseed, so the names here act as the command values.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            Dim obj_Sender As Infragistics.Win.Misc.UltraButton
            obj_Sender = sender

            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, obj_Sender.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110028" & vbCrLf & ex.ToString)
        End Try
    End Sub

#Region "OPTIONS"

    ''' <summary>
    ''' Shows the sort-choice list built by CreateSortByList. Only on OK does it store the chosen
    ''' row's SortIndex cell in Current_Obj.SortBy_Index, then re-sort the grid and redraw the
    ''' header. Cancelling leaves the sort and the header unchanged.
    ''' </summary>
    Sub StartOption_REDOSLIJED()
        Try
            Dim new_sel_list As New frm_Pub_LIST_SELECT_SORTBY
            new_sel_list.SetData(CreateSortByList())
            new_sel_list.ShowDialog()
            If new_sel_list.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' A SortIndex value that CInt cannot convert throws here. Because the exception
                ' skips the two lines below, the grid is not re-sorted.
                Current_Obj.SortBy_Index = CInt(new_sel_list.sel_SortByRow.Cells("SortIndex").Value)
                Apply_GridListSort()
                Redisplay_GridHeader()
            End If
        Catch ex As Exception
            Dim new_msg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            new_msg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8521110029" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cycles the grid through three layouts. var_ListView_Index holds the layout to show on the
    ''' next click, not the one now on screen. Index 1 shows layout 1 and stores 2; index 2 shows
    ''' layout 2 and stores 3; index 3 shows layout 3 and stores 1. Example: from 0, clicks show
    ''' layouts 1, 2, 3, 1, ...
    ''' </summary>
    Sub StartOption_PRIKAZ()
        Try
            Select Case var_ListView_Index
                Case 1
                    UltraGrid_Main_SETVIEW_1()
                    var_ListView_Index = 2
                Case 2
                    UltraGrid_Main_SETVIEW_2()
                    var_ListView_Index = 3
                Case 3
                    UltraGrid_Main_SETVIEW_3()
                    var_ListView_Index = 1
                ' Any unexpected index, such as 0 or a negative value, is treated like 1, so the
                ' cycle always recovers to layout 1.
                Case Else
                    UltraGrid_Main_SETVIEW_1()
                    var_ListView_Index = 2
            End Select
        Catch ex As Exception
            Dim new_msg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            new_msg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110029" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the header dialog with the current receipt object. Only on OK does it take the
    ''' dialog's CurPrimkaObj as the new Current_Obj, refresh the header, counts and grid header,
    ''' and mark the form dirty. Cancelling leaves Current_Obj and IsFormDirty untouched.
    ''' </summary>
    Sub StartOption_IZMJENA_ZAGLAVLJA()
        Try

            Dim New_frm As New frm_Skladiste_PRIMKA_Zaglavlje
            New_frm.SetData(Current_Obj)
            New_frm.ShowDialog()
            If New_frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' The refresh calls below run after this assignment, so anything they read from
                ' Current_Obj sees the edited header rather than the old one.
                Current_Obj = New_frm.CurPrimkaObj
                Redisplay_PrimkaHeader()
                RecalculateAndRedisplay_Count_Data()
                Redisplay_GridHeader()
                ' The dirty flag is set only after a confirmed header edit. A cancelled dialog
                ' does not count as a change, even if the dialog changed the object it was given.
                IsFormDirty = True
            End If

        Catch ex As Exception
            ' Option failures are shown in full to the user as well as logged, unlike the layout
            ' and view-mode routines, which only log.
            Dim new_msg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            new_msg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110030" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

End Class
