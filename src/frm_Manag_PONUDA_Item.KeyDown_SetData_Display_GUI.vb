' Drives an editing dialog for a cls_man_PONUDA_Item: function keys start the StartOption_
' routines, labels and buttons get shared static strings, and SetData shows the item's header
' fields and totals and binds its Stavke_Ponuda_DView to the grid.
' RecalculateAndDisplay_Ponuda_TotalValues rebuilds the totals from the grid and writes them back
' to both Current_Obj and the labels. Display_GUI applies the skin and then chooses between
' on-screen buttons and F-key hint labels by program type. The resize handlers lay out those
' buttons. enum_FormMode is the shared switch that gates the keys, the hint text, the view that
' SetData applies and the bottom-panel layout, so it should be set before SetData and
' SetAllStaticStrings run.
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' F1 to F6, F8, F9, F11 and F12 act only outside VIEW_READONLY, F7 acts only inside it, Escape
    ''' acts in every mode, and F10 matches an empty case, so it triggers nothing.
    ''' </summary>
    Private Sub frm_Management_Ponuda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F1
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_CIJENA_BEZ_POP()
                    End If
                Case System.Windows.Forms.Keys.F2
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_CIJENA()
                    End If
                Case System.Windows.Forms.Keys.F3
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_POPUST()
                    End If
                Case System.Windows.Forms.Keys.F12
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_POPUST_PONUDE()
                    End If
                Case System.Windows.Forms.Keys.F4
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_DEFINICIJA_ZAGLAVLJA()
                    End If
                Case System.Windows.Forms.Keys.F5
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_UNOS()
                    End If
                Case System.Windows.Forms.Keys.F6
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_KOLICINA()
                    End If
                Case System.Windows.Forms.Keys.F7
                    ' This test is the reverse of the others: printing is offered only when the
                    ' dialog is read-only.
                    If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                        StartOption_PRINT()
                    End If
                Case System.Windows.Forms.Keys.F8
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_BRISI()
                    End If
                Case System.Windows.Forms.Keys.F9
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_SAVE_AND_EXIT()
                    End If
                Case System.Windows.Forms.Keys.F11
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then
                        StartOption_NAPOMENA()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    StartOption_EXIT()
                Case System.Windows.Forms.Keys.F10
            End Select

        Catch ex As Exception
            ' Exceptions are written to the error log with this routine's code and the full
            ' exception text and are not rethrown, so a failing key press leaves the form as it
            ' was.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the shared caption strings onto the form, the static labels and the buttons. The two
    ''' F-option hint labels depend on enum_FormMode, so calling this before the mode is set would
    ''' show the wrong hints.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_Ponuda_LblMain
            lbl_main.Text = frm_Ponuda_LblMain
            lbl_Stat_1.Text = str_PT_BROJ_PONUDE
            lbl_Stat_2.Text = str_PT_KUPAC
            lbl_Stat_3.Text = str_PT_NADNEVAK
            lbl_Stat_4.Text = str_PT_KREATOR
            lbl_Stat_5.Text = str_PT_NAPOMENA
            lbl_Stat_6.Text = str_PT_OSNOVICA
            lbl_Stat_7.Text = str_PT_POVRATNA_NAKNADA
            lbl_Stat_8.Text = str_PT_PDV
            lbl_Stat_9.Text = str_PT_UKUPNO
            lbl_Stat_10.Text = str_PT_OSOBA
            lbl_Stat_11.Text = str_PT_STATUS

            Me.UltraButton_Unos.Text = str_Btn_UNOS
            Me.UltraButton_Brisi.Text = str_Btn_BRISI
            Me.UltraButton_Kolicina.Text = str_Btn_KOLICINA_STAVKE
            Me.UltraButton_Cijena.Text = str_Btn_CIJENA_STAVKE
            Me.UltraButton_CijenaBezPop.Text = str_Btn_CIJENA_STAVKE_BEZ_POP
            Me.UltraButton_Popust.Text = str_Btn_POPUST_STAVKE
            Me.UltraButton_Popust_Ponude.Text = str_Btn_POPUST_PONUDE
            Me.UltraButton_Napomena.Text = str_Btn_NAPOMENA
            Me.UltraButton_Zaglavlje.Text = str_Btn_ZAGLAVLJE
            Me.UltraButton_SaveAndExit.Text = str_Btn_IZLAZ_I_SIMANJE
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            'end of buttons

            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                Me.lab_F_options_1.Text = frm_Ponuda_F_opt_ReadOnly_1
                Me.lab_F_options_2.Text = frm_Ponuda_F_opt_ReadOnly_2
            Else
                Me.lab_F_options_1.Text = frm_Ponuda_F_opt_Edit_1
                Me.lab_F_options_2.Text = frm_Ponuda_F_opt_Edit_2
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stores InObj as Current_Obj, which the total recalculation later reads and overwrites. It
    ''' then fills the header labels, formats the stored totals, binds the grid and applies the
    ''' read-only or edit view. Any exception partway through leaves the labels that were already
    ''' set and is only logged.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_man_PONUDA_Item)
        Try
            Current_Obj = InObj

            'Set MAIN HEADER info
            lbl_Broj_ponude.Text = Current_Obj.Broj
            lbl_Ponudu_kreirao_ID.Text = Current_Obj.Djelatnik_ID
            lbl_Ponudu_kreirao.Text = Current_Obj.Djelatnik_Name
            lbl_Kupac.Text = Current_Obj.Tvrtka_Name
            lbl_Kupac_ID.Text = Current_Obj.Tvrtka_ID
            lbl_Osoba.Text = Current_Obj.Narucitelj_Name
            lbl_Osoba_ID.Text = Current_Obj.Narucitelj_ID
            lbl_Napomena.Text = Current_Obj.Napomena
            If Current_Obj.Status = True Then
                lbl_status.Text = str_ZATVORENO  ' STATUS TRUE ...ZNACI ZATVORENO
            Else
                lbl_status.Text = str_OTVORENO    'STATUS FALSE  ..ZNACI OTVORENO
            End If
            ' A Nadnevak whose year is 1 is the DateTime default value, so an unset date shows as
            ' an empty label instead of 01.01.0001.
            If Current_Obj.Nadnevak.Year <> 1 Then
                lbl_Nadnevak.Text = Current_Obj.Nadnevak.ToString("dd.MM.yyyy")
            Else
                lbl_Nadnevak.Text = ""
            End If
            ' The format gives group separators, at least one integer digit and two decimals, so
            ' 1234.5 shows as 1,234.50 and 0 as 0.00, using the current culture's separators.
            lbl_Count_OSNOVICA.Text = Current_Obj.Tot_Osnovica.ToString("####,##0.00")
            lbl_Count_POV_NAK.Text = Current_Obj.Tot_PovNak.ToString("####,##0.00")
            lbl_Count_PDV.Text = Current_Obj.Tot_PDV.ToString("####,##0.00")
            lbl_Count_TOTAL.Text = Current_Obj.Tot_Ukupno.ToString("####,##0.00")

            'Set GRID DATA
            Me.UltraGrid_Main.DataSource = Current_Obj.Stavke_Ponuda_DView
            ' The row count is read after the DataSource is assigned, so the caption reflects the
            ' newly bound rows.
            Me.UltraGrid_Main.Text = frm_Ponuda_Gridcaption_COUNT & " " & UltraGrid_Main.Rows.Count

            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    SetView_READ_ONLY()
                Case Else
                    SetView_EDIT()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Zeroes every total on Current_Obj and then re-sums them from the grid's rows by column name.
    ''' The grid rows are read, not the DataView. The DataView check only decides whether any
    ''' summing happens, so with no DataView all totals stay 0.
    ''' </summary>
    Public Sub RecalculateAndDisplay_Ponuda_TotalValues()
        Try
            Current_Obj.Tot_Osnovica = 0
            Current_Obj.Tot_PovNak = 0
            Current_Obj.Tot_PDV = 0
            Current_Obj.Tot_Ukupno = 0
            Current_Obj.Tot_Bez_Popusta = 0
            If Current_Obj.Stavke_Ponuda_DView IsNot Nothing Then
                Dim I As Integer
                Dim Cnt_rows As Integer = UltraGrid_Main.Rows.Count
                For I = 0 To Cnt_rows - 1
                    ' If a column name is missing or a conversion throws, the loop stops with the
                    ' totals only partly summed, and the labels below are not updated.
                    Current_Obj.Tot_PovNak += mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(I).Cells("pns_tot_pov_nak").Value)
                    Current_Obj.Tot_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(I).Cells("pns_pdv").Value)
                    Current_Obj.Tot_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(I).Cells("pns_iznos").Value)
                    Current_Obj.Tot_Bez_Popusta += mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.Rows(I).Cells("pns_iznos_bez_popusta").Value)
                Next
            End If
            ' The base is derived rather than summed: for example, Ukupno 125, PDV 20 and PovNak 5
            ' give Osnovica 100.
            Current_Obj.Tot_Osnovica = Current_Obj.Tot_Ukupno - Current_Obj.Tot_PDV - Current_Obj.Tot_PovNak
            ' Popust is the overall discount percentage: Ukupno 90 against Bez_Popusta 100 gives
            ' 100 - 90 = 10. The zero guard covers the case with no rows or no undiscounted
            ' amount, where the Double division would give Infinity or NaN.
            If Current_Obj.Tot_Bez_Popusta <> 0 Then
                Current_Obj.Popust = 100 - 100 * Current_Obj.Tot_Ukupno / Current_Obj.Tot_Bez_Popusta
            Else
                Current_Obj.Popust = 0
            End If

            ' Only four totals are shown. Popust and Tot_Bez_Popusta are kept on Current_Obj
            ' without being displayed here.
            lbl_Count_OSNOVICA.Text = Current_Obj.Tot_Osnovica.ToString("####,##0.00")
            lbl_Count_POV_NAK.Text = Current_Obj.Tot_PovNak.ToString("####,##0.00")
            lbl_Count_PDV.Text = Current_Obj.Tot_PDV.ToString("####,##0.00")
            lbl_Count_TOTAL.Text = Current_Obj.Tot_Ukupno.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the skin's back colour and the shared style helpers to every label, the grid and the
    ''' buttons. It then decides how the user drives the form: PC builds rely on function keys, and
    ''' other builds get on-screen buttons.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_2)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_3)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_4)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_5)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_6)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_7)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_8)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_9)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_10)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_11)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Broj_ponude)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Kupac)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Osoba)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Nadnevak)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Ponudu_kreirao)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Napomena)
            SET_GUI_FORMS_LABEL_MAIN(lbl_status)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_OSNOVICA)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_POV_NAK)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_TOTAL)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Unos)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Kolicina)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_CijenaBezPop)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cijena)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Popust_Ponude)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Napomena)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Zaglavlje)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_SaveAndExit)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            ' On PC the button panels and every button are hidden and the F-option hint labels are
            ' shown in their place. Otherwise every button is shown and the hints are hidden.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                ' Fill docking lets the grid take the space left by the hidden button panels.
                Me.UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill

                UltraButton_Unos.Visible = False
                UltraButton_Brisi.Visible = False
                UltraButton_Kolicina.Visible = False
                UltraButton_CijenaBezPop.Visible = False
                UltraButton_Cijena.Visible = False
                UltraButton_Popust.Visible = False
                UltraButton_Popust_Ponude.Visible = False
                UltraButton_Napomena.Visible = False
                UltraButton_Zaglavlje.Visible = False
                UltraButton_SaveAndExit.Visible = False
                UltraButton_Tisak.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                UltraButton_Unos.Visible = True
                UltraButton_Brisi.Visible = True
                UltraButton_Kolicina.Visible = True
                UltraButton_CijenaBezPop.Visible = True
                UltraButton_Cijena.Visible = True
                UltraButton_Popust.Visible = True
                UltraButton_Popust_Ponude.Visible = True
                UltraButton_Napomena.Visible = True
                UltraButton_Zaglavlje.Visible = True
                UltraButton_SaveAndExit.Visible = True
                UltraButton_Tisak.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320007" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Stacks the four scroll buttons vertically with var_RazmakIzmedjuBotuna between them. For
    ''' example, a height of 433 with a gap of 10 gives (433 - 30) / 4 = 100.75, which CInt rounds
    ''' to 101. CInt rounds halves to even, so 100.5 would give 100.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim BTN_count As Integer = 4
            Dim ToAll_height As Integer = Me.Panel_Buttons_UpDown.Height
            Dim btn_Height As Integer = CInt((ToAll_height - ((BTN_count - 1) * (var_RazmakIzmedjuBotuna))) / BTN_count)

            UltraButton_page_up.Height = btn_Height
            UltraButton_up.Height = btn_Height
            UltraButton_down.Height = btn_Height
            UltraButton_page_down.Height = btn_Height
            ' Each button's Y is its index times (button height + gap), which gives 0, 111, 222
            ' and 333 in the example. X is left unchanged.
            Me.UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(UltraButton_up.Location.X, btn_Height + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(UltraButton_down.Location.X, 2 * btn_Height + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, 3 * btn_Height + 3 * var_RazmakIzmedjuBotuna)
            ' The last button is stretched or shrunk to end exactly at the panel bottom, which
            ' absorbs the rounding: 433 - 333 = 100 in the example.
            Me.UltraButton_page_down.Height = ToAll_height - UltraButton_page_down.Location.Y
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The bottom panel layout depends on the mode, because the read-only view arranges its buttons
    ''' differently from the edit view.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Panel_Bottom_Buttons_Resize_READ_ONLY()
                Case Else
                    Panel_Bottom_Buttons_Resize_EDIT()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Divides the width into four equal slots but sizes and places only Tisak and Cancel, in the
    ''' third and fourth slots. For example, a width of 830 with a gap of 10 gives (830 - 30) / 4 =
    ''' 200, so Tisak sits at x = 420 and Cancel at x = 630. Y positions are kept.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_READ_ONLY()
        Try
            Dim BTN_count As Integer = 4
            'width
            Dim ToAll_width As Integer = Me.Panel_Bottom_Buttons.Width
            Dim btn_width As Integer = CInt((ToAll_width - ((BTN_count - 1) * (var_RazmakIzmedjuBotuna))) / BTN_count)
            Me.UltraButton_Tisak.Width = btn_width
            Me.UltraButton_Cancel.Width = btn_width

            Me.UltraButton_Tisak.Location = New Point(2 * btn_width + 2 * (var_RazmakIzmedjuBotuna), Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(3 * btn_width + 3 * (var_RazmakIzmedjuBotuna), Me.UltraButton_Cancel.Location.Y)
            ' Cancel is widened to reach the right edge, absorbing the CInt rounding: 830 - 630 =
            ' 200 in the example.
            Me.UltraButton_Cancel.Width = ToAll_width - Me.UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("88320010" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
