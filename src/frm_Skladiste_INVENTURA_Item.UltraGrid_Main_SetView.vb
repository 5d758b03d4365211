' Part of an inventory-item form: it lays out the bottom button row, answers typing in the main
' grid, sets up two column views of that grid and switches buttons and hint labels between
' read-only and edit modes. When the grid first builds its layout, InitializeLayout sets the
' header rows, records view 1 in CurGridView and applies SetGridView_1. SetGridView_2 is the
' alternative column set, which callers apply on their own. Each method wraps its body in
' Try/Catch and writes the exception text, with a numeric tag, to an error file instead of passing
' it on.
Option Explicit On
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form


#Region "PANEL_BOTTOM_RESIZE_EDIT"
    ''' <summary>
    ''' Splits Panel_Bottom_Buttons into ten equal slots separated by var_RazmakIzmedjuBotuna. For
    ''' example, a panel width of 1000 and a gap of 5 give (1000 - 9*5)/10 = 95.5, which CInt rounds
    ''' to 96. Cancel then starts at 9*96 + 9*5 = 909 and is widened to 1000 - 909 = 91. The slot
    ''' order is set by the Location lines, not by the Width lines: KnjizenjeInventure is placed in
    ''' slot 7 and PonistiInventuru in slot 8.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_EDIT()
        Try
            Dim uk_butona As Integer = 10
            Dim panel_width As Integer = Panel_Bottom_Buttons.Width
            ' "/" here is floating-point division, and CInt rounds to the nearest integer, with
            ' halves going to the even number. So ten widths plus nine gaps can come out slightly
            ' wider or narrower than the panel.
            Dim button_width As Integer = CInt((panel_width - ((uk_butona - 1) * var_RazmakIzmedjuBotuna)) / uk_butona)


            UltraButton_Redoslijed.Width = button_width
            UltraButton_Prikaz.Width = button_width
            UltraButton_PonistiInventuru.Width = button_width
            UltraButton_KnjizenjeInventure.Width = button_width
            UltraButton_GrupniUpisStavke.Width = button_width
            UltraButton_UpisStavke.Width = button_width
            UltraButton_IzmjenaStavke.Width = button_width
            UltraButton_BrisanjeStavke.Width = button_width
            UltraButton_DefinicijaZaglavlja.Width = button_width
            UltraButton_Cancel.Width = button_width

            ' Only X changes; each button keeps its own Y from the designer. X is the slot index
            ' times (button width + gap).
            UltraButton_Redoslijed.Location = New Point(((0 * button_width) + (0 * var_RazmakIzmedjuBotuna)), UltraButton_Redoslijed.Location.Y)
            UltraButton_Prikaz.Location = New Point(((1 * button_width) + (1 * var_RazmakIzmedjuBotuna)), UltraButton_Prikaz.Location.Y)
            UltraButton_GrupniUpisStavke.Location = New Point(((2 * button_width) + (2 * var_RazmakIzmedjuBotuna)), UltraButton_GrupniUpisStavke.Location.Y)
            UltraButton_UpisStavke.Location = New Point(((3 * button_width) + (3 * var_RazmakIzmedjuBotuna)), UltraButton_UpisStavke.Location.Y)
            UltraButton_IzmjenaStavke.Location = New Point(((4 * button_width) + (4 * var_RazmakIzmedjuBotuna)), UltraButton_IzmjenaStavke.Location.Y)
            UltraButton_BrisanjeStavke.Location = New Point(((5 * button_width) + (5 * var_RazmakIzmedjuBotuna)), UltraButton_BrisanjeStavke.Location.Y)
            UltraButton_DefinicijaZaglavlja.Location = New Point(((6 * button_width) + (6 * var_RazmakIzmedjuBotuna)), UltraButton_DefinicijaZaglavlja.Location.Y)
            UltraButton_KnjizenjeInventure.Location = New Point(((7 * button_width) + (7 * var_RazmakIzmedjuBotuna)), UltraButton_KnjizenjeInventure.Location.Y)
            UltraButton_PonistiInventuru.Location = New Point(((8 * button_width) + (8 * var_RazmakIzmedjuBotuna)), UltraButton_PonistiInventuru.Location.Y)
            UltraButton_Cancel.Location = New Point(((9 * button_width) + (9 * var_RazmakIzmedjuBotuna)), UltraButton_Cancel.Location.Y)


            ' Stretches or shrinks the last button to end exactly at the panel's right edge,
            ' taking up the rounding difference. It must run after Cancel's Location is set,
            ' because it reads Location.X.
            UltraButton_Cancel.Width = panel_width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("25346789" + vbNewLine + ex.ToString)
        End Try

    End Sub
#End Region

#Region "ULTRA GRID : KEY PRESS : TRAZENJE PO SLOVIMA"
    Private Sub UltraGrid_Main_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            ' Only digits and letters start a search. Space, punctuation and control keys such as
            ' Backspace or Enter fall through with no effect.
            If IsNumeric(e.KeyChar) = True Or Char.IsLetter(e.KeyChar) = True Then


                ' Passes the grid, the column key ar_naziv and the typed character to the shared
                ' helper, so the search looks at that column whichever view is active.
                mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)


            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("214344552315" + vbNewLine + ex.ToString)
        End Try
    End Sub
#End Region


#Region "ULTRA GRID AFTER ROW ACTIVATE"
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes the row that just became active also selected, so selection follows keyboard
            ' or programmatic activation. The exception tag identifies a failure here in the log.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550010" + vbNewLine + ex.ToString)
        End Try
    End Sub
#End Region




#Region "SET GRID VIEW AND SET COLUMNS PARAMETARS"
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Hides the band caption but keeps the column captions. The captions below are built
            ' from up to three strings joined with vbNewLine.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Three header lines give room for the three-part captions such as the quantity and
            ' total columns. Shorter captions leave the extra lines empty.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 3
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 3

            ' Records view 1 before applying it. SetGridView_1 does not set CurGridView itself, so
            ' this assignment is what keeps the two in step.
            CurGridView = 1
            SetGridView_1()


        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550011" + vbNewLine + ex.ToString)
        End Try
    End Sub



    Public Sub SetGridView_1()
        Try
            ' Starts from the reset helper, then sets up the columns one by one. Each call passes
            ' the column key, the caption, a format string, a width, two alignments and an
            ' integer; the integers run 0 to 15 in the order listed.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' The four text columns take an empty format and left alignment. The numeric columns
            ' below are right-aligned and use "N3" for the three quantity columns and "N2" for the
            ' rest.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 240, HAlign.Left, HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 60, HAlign.Left, HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", (str_GridHeader_GRUPA_ARTIKLA_1 + vbNewLine + str_GridHeader_GRUPA_ARTIKLA_2), "", 120, HAlign.Left, HAlign.Left, 3)

            ' The three-part captions here are why InitializeLayout asks for three header lines.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kol_blagajna", (str_GridHeader_STANJE_PREMA_BLAGAJNI_1 + vbNewLine + str_GridHeader_STANJE_PREMA_BLAGAJNI_2 + vbNewLine + str_GridHeader_STANJE_PREMA_BLAGAJNI_3), "N3", 100, HAlign.Right, HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kol_zatecena", (str_GridHeader_ZATECENO_STANJE_NA_SKLADISTU_1 + vbNewLine + str_GridHeader_ZATECENO_STANJE_NA_SKLADISTU_2 + vbNewLine + str_GridHeader_ZATECENO_STANJE_NA_SKLADISTU_3), "N3", 100, HAlign.Right, HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kol_razlika", (str_GridHeader_RAZ_U_STANJU_SKLAD_1 + vbNewLine + str_GridHeader_RAZ_U_STANJU_SKLAD_2 + vbNewLine + str_GridHeader_RAZ_U_STANJU_SKLAD_3), "N3", 100, HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_pros_nab_vpc", (str_GridHeader_PROS_NAB_CIJENA_1 + vbNewLine + str_GridHeader_PROS_NAB_CIJENA_2 + vbNewLine + str_GridHeader_PROS_NAB_CIJENA_3), "N2", 100, HAlign.Right, HAlign.Right, 7)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_vpc", (str_GridHeader_VPC + vbNewLine + str_GridHeader_CIJENA), "N2", 100, HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", (str_GridHeader_PDV + vbNewLine + str_GridHeader_GRUPA), "N2", 120, HAlign.Right, HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_mpc", (str_GridHeader_MPC + vbNewLine + str_GridHeader_CIJENA), "N2", 100, HAlign.Right, HAlign.Right, 10)

            ' Narrower (70) than the other numeric columns; this key is the one that differs
            ' between the two views at position 11.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_pov_naknada", (str_GridHeader_UK + vbNewLine + str_GridHeader_RAZ + vbNewLine + str_GridHeader_POV_NAK), "N2", 70, HAlign.Right, HAlign.Right, 11)


            ' Positions 12 to 15 show the is_tot_ keys with RAZLIKA captions. SetGridView_2 puts
            ' the matching is_zat_ keys with ZATECENO captions in the same positions.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_pros_nab_vpc", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_RAZLIKA + vbNewLine + str_GridHeader_PR_NAB_VPC), "N2", 100, HAlign.Right, HAlign.Right, 12)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_osnovica", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_RAZLIKA + vbNewLine + str_GridHeader_VPC), "N2", 100, HAlign.Right, HAlign.Right, 13)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_pdv", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_RAZLIKA + vbNewLine + str_GridHeader_PDV), "N2", 100, HAlign.Right, HAlign.Right, 14)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_tot_ukupno", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_RAZLIKA + vbNewLine + str_GridHeader_MPC), "N2", 100, HAlign.Right, HAlign.Right, 15)

        Catch ex As Exception
                ' The same tag is used in SetGridView_2, so a log entry with it does not by itself
                ' say which view failed.
                mod_log_ErrorFileWrite("430090200022" + vbNewLine + ex.ToString)
            End Try
    End Sub
    ''' <summary>
    ''' Same as SetGridView_1 for positions 0 to 10. Positions 11 to 15 bind the is_zat_ columns and
    ''' use the ZAT/ZATECENO captions. It does not change CurGridView, so a caller that switches
    ''' views must update that field itself.
    ''' </summary>
    Public Sub SetGridView_2()
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 240, HAlign.Left, HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 60, HAlign.Left, HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", (str_GridHeader_GRUPA_ARTIKLA_1 + vbNewLine + str_GridHeader_GRUPA_ARTIKLA_2), "", 120, HAlign.Left, HAlign.Left, 3)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kol_blagajna", (str_GridHeader_STANJE_PREMA_BLAGAJNI_1 + vbNewLine + str_GridHeader_STANJE_PREMA_BLAGAJNI_2 + vbNewLine + str_GridHeader_STANJE_PREMA_BLAGAJNI_3), "N3", 100, HAlign.Right, HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kol_zatecena", (str_GridHeader_ZATECENO_STANJE_NA_SKLADISTU_1 + vbNewLine + str_GridHeader_ZATECENO_STANJE_NA_SKLADISTU_2 + vbNewLine + str_GridHeader_ZATECENO_STANJE_NA_SKLADISTU_3), "N3", 100, HAlign.Right, HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_kol_razlika", (str_GridHeader_RAZ_U_STANJU_SKLAD_1 + vbNewLine + str_GridHeader_RAZ_U_STANJU_SKLAD_2 + vbNewLine + str_GridHeader_RAZ_U_STANJU_SKLAD_3), "N3", 100, HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_pros_nab_vpc", (str_GridHeader_PROS_NAB_CIJENA_1 + vbNewLine + str_GridHeader_PROS_NAB_CIJENA_2 + vbNewLine + str_GridHeader_PROS_NAB_CIJENA_3), "N2", 100, HAlign.Right, HAlign.Right, 7)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_vpc", (str_GridHeader_VPC + vbNewLine + str_GridHeader_CIJENA), "N2", 100, HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", (str_GridHeader_PDV + vbNewLine + str_GridHeader_GRUPA), "N2", 120, HAlign.Right, HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_mpc", (str_GridHeader_MPC + vbNewLine + str_GridHeader_CIJENA), "N2", 100, HAlign.Right, HAlign.Right, 10)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_zat_pov_naknada", (str_GridHeader_UK + vbNewLine + str_GridHeader_ZAT + vbNewLine + str_GridHeader_POV_NAK), "N2", 70, HAlign.Right, HAlign.Right, 11)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_zat_tot_pros_nab_vpc", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_ZATECENO + vbNewLine + str_GridHeader_PR_NAB_VPC), "N2", 100, HAlign.Right, HAlign.Right, 12)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_zat_osnovica", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_ZATECENO + vbNewLine + str_GridHeader_VPC), "N2", 100, HAlign.Right, HAlign.Right, 13)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_zat_pdv", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_ZATECENO + vbNewLine + str_GridHeader_PDV), "N2", 100, HAlign.Right, HAlign.Right, 14)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "is_zat_ukupno", (str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_ZATECENO + vbNewLine + str_GridHeader_MPC), "N2", 100, HAlign.Right, HAlign.Right, 15)

        Catch ex As Exception
            mod_log_ErrorFileWrite("430090200022" + vbNewLine + ex.ToString)
        End Try
    End Sub
#End Region

#Region "SET VIEW"

    ''' <summary>
    ''' The button changes apply only when the licensed program type is TOUCH. In that case the
    ''' ordering button is shown and every editing and posting button is hidden. For other program
    ''' types button visibility is left as it was, but the two hint labels are always switched to
    ''' the read-only texts.
    ''' </summary>
    Public Sub SetView_READ_ONLY()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                UltraButton_Redoslijed.Visible = True
                UltraButton_GrupniUpisStavke.Visible = False
                UltraButton_UpisStavke.Visible = False
                UltraButton_IzmjenaStavke.Visible = False
                UltraButton_BrisanjeStavke.Visible = False
                UltraButton_DefinicijaZaglavlja.Visible = False
                UltraButton_PonistiInventuru.Visible = False
                UltraButton_KnjizenjeInventure.Visible = False
            End If

            lbl_F_opt_1.Text = frm_inventura_F_opt_ReadOnly_1
            lbl_F_opt_2.Text = frm_inventura_F_opt_ReadOnly_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550012" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' For TOUCH it shows the ordering button and hides UltraButton_Tisak, a button the
    ''' bottom-panel resize does not position. It does not make visible the buttons that
    ''' SetView_READ_ONLY hides, so calling it after that method leaves them hidden. The hint labels
    ''' are always set to the edit texts.
    ''' </summary>
    Public Sub SetView_EDIT()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                UltraButton_Redoslijed.Visible = True
                UltraButton_Tisak.Visible = False
            End If

            lbl_F_opt_1.Text = frm_inventura_F_opt_Edit_1
            lbl_F_opt_2.Text = frm_inventura_F_opt_Edit_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("212344550013" + vbNewLine + ex.ToString)
        End Try
    End Sub
#End Region

End Class
