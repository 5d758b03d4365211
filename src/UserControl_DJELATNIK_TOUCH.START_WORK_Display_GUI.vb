' Prepares and refreshes a touch-screen sales screen for one bill held in v_Current_RACUN.
' START_WORK stores the bill, shows the employee and note, binds the item grid, has the bill
' recalculate its totals, then calls ReDisplay_TotalValues and sends the total to the customer
' display. ReDisplay_TotalValues only reads totals already on the bill, so it needs START_WORK to
' have set the field first. Display_GUI applies skin styling through shared helpers, and the two
' resize handlers lay out the button grids by pixel arithmetic. Each method wraps its body in Try
' and logs any exception with its own numeric code instead of rethrowing.
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing
Imports System.Management
Imports Newtonsoft.Json
Imports System.Math
Imports System.Security.Permissions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Entry point for showing a bill. Later calls to ReDisplay_TotalValues from elsewhere in the
    ''' class depend on the field assigned here.
    ''' </summary>
    Public Sub START_WORK(InObj As cls_main_RACUN)

        Try
            ' Stored in the class field so that ReDisplay_TotalValues and other members work on
            ' the same bill object.
            v_Current_RACUN = InObj
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False
            ' GUI DJELATNIK
            lbl_Djel_Static.Visible = True
            lbl_djelatnik.Visible = True
            ' If the bill is Nothing, the property read throws here. The catch below logs it, so
            ' the grid and totals for this call are never set.
            lbl_djelatnik.Text = v_Current_RACUN.Djelatnik_Name

            ' VB reads this as (Napomena = "") = False, so a non-empty note takes this branch. The
            ' IsNot Nothing test is a separate And term.
            If v_Current_RACUN.Napomena = "" = False And v_Current_RACUN.Napomena IsNot Nothing Then
                lbl_napomena.Visible = True
                lbl_napomena.Text = v_Current_RACUN.Napomena
            Else
                ' An empty or missing note hides the label and clears any text left from an
                ' earlier bill.
                lbl_napomena.Visible = False
                lbl_napomena.Text = ""
            End If



            ' GRID
            UltraGrid_Main.DataSource = v_Current_RACUN.StavkeRacunaDView

            ' Selecting and focusing the grid sends later keyboard input to the item list instead
            ' of to whichever control last had focus.
            UltraGrid_Main.Select()
            UltraGrid_Main.Focus()

            'CALCULATE TOTAL
            v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
            ' Runs after Recalculate_TOTALS_BY_ARTIKLI, so the labels show the fresh totals and
            ' not the values the bill carried when it was passed in.
            ReDisplay_TotalValues()

            ' public varijabla
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

            ' DISPLAY ON KUPAC
            DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Catch ex As Exception
            ' A failure part way through leaves the screen partly updated. The code prefix tells
            ' this method's log entries apart from those of the other methods.
            mod_log_ErrorFileWrite("2501119770005" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the bill's stored totals into the amount labels and switches between a no-discount
    ''' and a discount look. It does no calculation, so callers must recalculate the bill first if
    ''' items changed.
    ''' </summary>
    Public Sub ReDisplay_TotalValues()

        Try

            ' "####,##0.00" gives a group separator and exactly two decimals in the current
            ' culture. For example, 1234.5 shows as 1,234.50 under an English culture.
            lbl_pov_nak.Text = v_Current_RACUN.Total_Povratna_Naknada.ToString("####,##0.00")
            lbl_Price_BezPopusta.Text = v_Current_RACUN.Total_Bez_Popusta.ToString("####,##0.00")
            lbl_PDV_total.Text = v_Current_RACUN.Total_PDV.ToString("####,##0.00")

            lbl_VPC_total.Text = v_Current_RACUN.Total_Osnovica.ToString("####,##0.00")

            lbl_TotalPrice.Text = v_Current_RACUN.Total_Ukupno.ToString("####,##0.00")

            ' The discount is a percentage, so the same format plus " %" turns 10 into "10.00 %".
            lbl_discount.Text = v_Current_RACUN.Popust.ToString("####,##0.00") & " %"


            ' Font choice by size of the total: below 1000 uses REGULAR, 1000 up to just under
            ' 10000 uses REGULAR_2, and 10000 or more uses REGULAR_3. For example, 12500 falls to
            ' the Else branch. The discount branch below can override this.
            If v_Current_RACUN.Total_Ukupno < 1000 Then

                lbl_TotalPrice.Font = TotalFont_REGULAR

            ElseIf v_Current_RACUN.Total_Ukupno < 10000 Then

                lbl_TotalPrice.Font = TotalFont_REGULAR_2

            Else

                lbl_TotalPrice.Font = TotalFont_REGULAR_3

            End If


            ' The no-discount case is detected by exact equality of the undiscounted and final
            ' totals. Any difference, even one cent, takes the discount branch.
            If v_Current_RACUN.Total_Bez_Popusta = v_Current_RACUN.Total_Ukupno Then

                lbl_pov_nak.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor

                lbl_discount.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor
                lbl_Price_BezPopusta.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor

                lbl_PDV_total.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor
                lbl_VPC_total.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor
                lbl_TotalPrice.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor

                lbl_discount_stat.Visible = False
                lbl_iznos_bez_popusta_static.Visible = False


                lbl_discount.Visible = False
                lbl_Price_BezPopusta.Visible = False

                ' Only this branch blanks the texts. In the discount branch they keep the values
                ' written at the top of the method.
                lbl_discount.Text = ""
                lbl_Price_BezPopusta.Text = ""


            Else

                lbl_pov_nak.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Discount

                lbl_discount.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Discount
                lbl_Price_BezPopusta.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Discount

                lbl_PDV_total.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Discount
                lbl_VPC_total.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Discount
                lbl_TotalPrice.Appearance.ForeColor = ObjSkin_UC.Panel_Iznosi_ForeColor_Discount

                lbl_discount_stat.Visible = True
                lbl_iznos_bez_popusta_static.Visible = True


                lbl_discount.Visible = True
                lbl_Price_BezPopusta.Visible = True
                ' Replaces whatever size-based font was chosen above, so a discounted total always
                ' uses TotalFont_POPUST whatever its amount.
                lbl_TotalPrice.Font = TotalFont_POPUST

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770006" & vbNewLine & ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Handles both Resize and TextChanged, so the font is refitted when either the label's size or
    ''' its text changes. It dispatches on the control's Name string, so renaming either label
    ''' silently skips the refit.
    ''' </summary>
    Private Sub lbl_ALL_Resize(sender As Object, e As EventArgs) Handles lbl_ObjektName.Resize, lbl_ObjektType.Resize, lbl_ObjektName.TextChanged, lbl_ObjektType.TextChanged
        Try
            ' CType throws if the sender is not an UltraLabel. The catch then only logs it.
            Dim lbl = CType(sender, UltraLabel)

            Select Case lbl.Name
                Case "lbl_ObjektType"
                    ' The type label is passed 16 and the name label 24 as the value for the
                    ' fitting helper.
                    mod_public_Update_LabelFont_ToFit(lbl, 16)

                Case "lbl_ObjektName"
                    mod_public_Update_LabelFont_ToFit(lbl, 24)

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770007" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Only styles controls with skin colours and fonts. It sets no data and no positions, so it
    ''' can run before or after START_WORK.
    ''' </summary>
    Public Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_UC.Main_Panel_BackColor_1



            SET_GUI_UC_ULTRA_PANEL_MAIN(panel_back_1)
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_djelatnik)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_date)

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_Time)

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_Djel_Static)

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_bottom_right_1)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_bottom_right_2)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_ObjektType)

            SET_GUI_UC_ULTRA_LABEL_ERROR(lbl_licence_expire)


            ' lbl_ObjektName gets the main label style, while lbl_ObjektType above gets the static
            ' style.
            SET_GUI_UC_ULTRA_LABEL_MAIN(lbl_ObjektName)
            SET_GUI_UC_ULTRA_LABEL_POPUST(lbl_popust)

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_fiskalizacija_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_certifikat_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_uredaj_settings)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nap_posl_prostor_settings)

            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_racuni_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_napojnice_info)
            SET_GUI_UC_ULTRA_LABEL_STATIC(lbl_nefiskal_eracuni_info)

            SET_GUI_UC_ULTRA_PICTUREBOX_TRANSPARENT(picbox_logo)

            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(Panel_Main)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(Panel_DjelatnikVrijeme)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(panel_main_2)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(panel_main_1)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(panel_back_2)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(UltraPanel_Grid)
            SET_GUI_UC_ULTRA_PANEL_TRANSPARENT(UltraPanel_Buttons_Vetrical)


            ' panel_SUB_ARTIKLI is a plain WinForms Panel, so it goes through the local helper at
            ' the end of the file and not through the Ultra panel helpers.
            temp_SET_GUI_UC_PANEL_TOUCH_ARTIKLI(panel_SUB_ARTIKLI)

            ' The note label gets fixed white-on-black colours here instead of skin colours, so a
            ' skin change does not affect it.
            lbl_napomena.Appearance.ForeColor = Color.White
            lbl_napomena.Appearance.BackColor = Color.Black

            SET_GUI_UC_ULTRA_PANEL_IZNOSI(Panel_Iznos)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI_STATIC(lbl_pov_nak_static)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI_STATIC(lbl_discount_stat)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI_STATIC(lbl_iznos_bez_popusta_static)

            SET_GUI_UC_ULTRA_LABEL_IZNOSI_STATIC(lbl_pdv_static)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI_STATIC(lbl_vpc_static)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_pov_nak)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_discount)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_Price_BezPopusta)

            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_PDV_total)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_VPC_total)
            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_TotalPrice)

            SET_GUI_UC_ULTRA_LABEL_IZNOSI(lbl_pred_racun)

            SET_GUI_UC_ULTRA_GRID_TOUCH(UltraGrid_Main_1)
            SET_GUI_UC_ULTRA_GRID_TOUCH(UltraGrid_Main_2)

            ' GUMBI
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_ZAKLJUCAK)
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_POVRATAK)
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_ZAKLJUCAK_OPCIJE)
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_AKCIJE)
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_KALKULATOR)
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_LADICA)
            SET_GUI_UC_ULTRA_BUTTON_MAIN(btn_main_IZBORNIK)


            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_KOL_PLUS)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_KOL_MINUS)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_LIST_UP)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_LIST_DOWN)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_SIFRA)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_KOL)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_DODAJ_ARTIKAL)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_BRISI_STAVKU)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_BRISI_SVE_STAVKE)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_AKCIJE_STAVKE)


            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_SPLITTER_UP)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_menu_SPLITTER_DOWN)


            ' CUSTOM BTNS
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_main_CUSTOM_1)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_main_CUSTOM_2)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_main_CUSTOM_3)
            SET_GUI_UC_ULTRA_BUTTON_LIST(btn_main_CUSTOM_4)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out a three-row grid: four buttons in the top row, three in the middle row and four
    ''' custom buttons in the bottom row. There is a 4-pixel gap between cells, and each cell starts
    ''' at index × (size + Interval).
    ''' </summary>
    Public Sub panel_main_1_Resize(sender As Object, e As EventArgs) Handles panel_main_1.Resize


        Try
            Dim Interval As Integer = 4

            Dim BTN_col As Integer = 2
            Dim BTN_row As Integer = 3

            Dim BTN_CUSTOM_col As Integer = 4
            Dim BTN_CUSTOM_row As Integer = 3


            Dim width As Integer = panel_main_1.Width
            Dim height As Integer = panel_main_1.Height

            ' Each divide is a Double division stored into an Integer, which rounds to the nearest
            ' value with ties to even instead of truncating. For a width of 403: (403 − 12) / 4 =
            ' 97.75, which becomes 98, and four buttons plus three gaps then span 404 pixels.
            Dim width_BTN As Integer = (width - (BTN_col - 1) * Interval) / BTN_col
            ' The middle row uses BTN_row (3) as its column count. For a width of 404 this gives
            ' (404 − 8) / 3 = 132 pixels per button, against 98 for the four-wide rows.
            Dim width_BTN_2 As Integer = (width - (BTN_row - 1) * Interval) / BTN_row

            Dim width_BTN_CUSTOM As Integer = (width - (BTN_CUSTOM_col - 1) * Interval) / BTN_CUSTOM_col

            ' All three rows share this height. For a height of 300: (300 − 8) / 3 = 97.33, which
            ' rounds to 97.
            Dim height_BTN As Integer = (height - (BTN_CUSTOM_row - 1) * Interval) / BTN_CUSTOM_row


            btn_menu_DODAJ_ARTIKAL.Width = width_BTN_CUSTOM
            btn_menu_DODAJ_ARTIKAL.Height = height_BTN

            btn_menu_SIFRA.Width = width_BTN_CUSTOM
            btn_menu_SIFRA.Height = height_BTN

            btn_menu_SPLITTER_UP.Width = width_BTN_CUSTOM
            btn_menu_SPLITTER_UP.Height = height_BTN

            btn_menu_SPLITTER_DOWN.Width = width_BTN_CUSTOM
            btn_menu_SPLITTER_DOWN.Height = height_BTN


            btn_menu_BRISI_STAVKU.Width = width_BTN_2
            btn_menu_BRISI_STAVKU.Height = height_BTN

            btn_menu_BRISI_SVE_STAVKE.Width = width_BTN_2
            btn_menu_BRISI_SVE_STAVKE.Height = height_BTN

            btn_menu_AKCIJE_STAVKE.Width = width_BTN_2
            btn_menu_AKCIJE_STAVKE.Height = height_BTN


            btn_main_CUSTOM_1.Width = width_BTN_CUSTOM
            btn_main_CUSTOM_1.Height = height_BTN

            btn_main_CUSTOM_2.Width = width_BTN_CUSTOM
            btn_main_CUSTOM_2.Height = height_BTN

            btn_main_CUSTOM_3.Width = width_BTN_CUSTOM
            btn_main_CUSTOM_3.Height = height_BTN

            btn_main_CUSTOM_4.Width = width_BTN_CUSTOM
            btn_main_CUSTOM_4.Height = height_BTN


            btn_menu_DODAJ_ARTIKAL.Location = New Point(0, 0)
            btn_menu_SIFRA.Location = New Point(1 * width_BTN_CUSTOM + 1 * Interval, 0)

            btn_menu_SPLITTER_UP.Location = New Point(2 * width_BTN_CUSTOM + 2 * Interval, 0)
            btn_menu_SPLITTER_DOWN.Location = New Point(3 * width_BTN_CUSTOM + 3 * Interval, 0)


            ' The middle row sits at y = height_BTN + Interval. With height_BTN 97 that is 101,
            ' and the bottom row is at 2 × 97 + 8 = 202.
            btn_menu_BRISI_STAVKU.Location = New Point(0, 1 * height_BTN + 1 * Interval)
            btn_menu_BRISI_SVE_STAVKE.Location = New Point(1 * width_BTN_2 + 1 * Interval, 1 * height_BTN + 1 * Interval)
            btn_menu_AKCIJE_STAVKE.Location = New Point(2 * width_BTN_2 + 2 * Interval, 1 * height_BTN + 1 * Interval)


            btn_main_CUSTOM_1.Location = New Point(0, 2 * height_BTN + 2 * Interval)
            btn_main_CUSTOM_2.Location = New Point(1 * width_BTN_CUSTOM + 1 * Interval, 2 * height_BTN + 2 * Interval)
            btn_main_CUSTOM_3.Location = New Point(2 * width_BTN_CUSTOM + 2 * Interval, 2 * height_BTN + 2 * Interval)
            btn_main_CUSTOM_4.Location = New Point(3 * width_BTN_CUSTOM + 3 * Interval, 2 * height_BTN + 2 * Interval)


        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Lays out two columns. btn_main_ZAKLJUCAK fills the top two row slots across both columns,
    ''' and the other six buttons fill three rows of two beneath it.
    ''' </summary>
    Public Sub panel_main_2_Resize(sender As Object, e As EventArgs) Handles panel_main_2.Resize

        Try
            Dim Interval As Integer = 4

            Dim BTN_col As Integer = 2
            Dim BTN_row As Integer = 5

            Dim width As Integer = panel_main_2.Width
            Dim height As Integer = panel_main_2.Height

            ' This is the general formula with two columns and one gap. For a width of 200: (200 −
            ' 4) / 2 = 98.
            Dim width_BTN As Integer = (width - Interval) / BTN_col
            Dim height_BTN As Integer = (height - (BTN_row - 1) * Interval) / BTN_row


            ' The wide button spans both column widths plus the gap between them: 2 × 98 + 4 = 200
            ' for a 200-pixel panel.
            btn_main_ZAKLJUCAK.Width = 2 * width_BTN + Interval
            btn_main_ZAKLJUCAK.Height = 2 * height_BTN

            btn_main_POVRATAK.Width = width_BTN
            btn_main_POVRATAK.Height = height_BTN

            btn_main_ZAKLJUCAK_OPCIJE.Width = width_BTN
            btn_main_ZAKLJUCAK_OPCIJE.Height = height_BTN

            btn_main_AKCIJE.Width = width_BTN
            btn_main_AKCIJE.Height = height_BTN

            btn_main_KALKULATOR.Width = width_BTN
            btn_main_KALKULATOR.Height = height_BTN

            btn_main_LADICA.Width = width_BTN
            btn_main_LADICA.Height = height_BTN

            btn_main_IZBORNIK.Width = width_BTN
            btn_main_IZBORNIK.Height = height_BTN


            btn_main_ZAKLJUCAK.Location = New System.Drawing.Point(0, 0)
            ' The left column starts at x 0, and each row after the double-height button is one
            ' height_BTN plus one Interval lower than the previous one.
            btn_main_POVRATAK.Location = New System.Drawing.Point(0, 2 * height_BTN + 1 * Interval)

            btn_main_AKCIJE.Location = New System.Drawing.Point(0, 3 * height_BTN + 2 * Interval)
            btn_main_LADICA.Location = New System.Drawing.Point(0, 4 * height_BTN + 3 * Interval)

            ' The right column is placed at width − width_BTN, so its right edge meets the panel's
            ' right edge whatever rounding did to width_BTN. With width 200 this is x 102.
            btn_main_ZAKLJUCAK_OPCIJE.Location = New System.Drawing.Point(width - width_BTN, 2 * height_BTN + 1 * Interval)
            btn_main_IZBORNIK.Location = New System.Drawing.Point(width - width_BTN, 3 * height_BTN + 2 * Interval)
            btn_main_KALKULATOR.Location = New System.Drawing.Point(width - width_BTN, 4 * height_BTN + 3 * Interval)


        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770010" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The article buttons' panel takes the skin's TouchArtikli_Panel_BackColor.
    ''' </summary>
    Private Sub temp_SET_GUI_UC_PANEL_TOUCH_ARTIKLI(ByRef inObj As Panel)
        Try
            ' A plain Panel has no Appearance object, so only BackColor is set.
            inObj.BackColor = ObjSkin_UC.TouchArtikli_Panel_BackColor
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119770090" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
