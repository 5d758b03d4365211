' Configures the columns of the first band of an Infragistics UltraGrid that lists bills. The FULL
' routine passes every bill column, one call each, to
' mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn with a header text, display format,
' width, two alignments and a position. Each MAIN_n routine instead hides every column in band 0,
' then unhides a fixed subset by key and sets each visible column's width directly, giving one
' view per routine. All routines only change the grid object they are handed, and every exception
' is caught and written through mod_log_ErrorFileWrite with a numeric code, so callers never see a
' failure.
Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Routines here are Public members of a Module, so other code can call them without qualifying
''' them with the module name.
''' </summary>
Module mod_ULTRAGRID_REST

    ''' <summary>
    ''' The grid is passed ByRef, but only its properties are changed. The caller's variable is
    ''' never replaced, so passing ByVal would behave the same for this body.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_FULL(ByRef in_UltraGrid_Main As UltraGrid)

        ' The calls run in order inside one Try. If one call throws, for example because a key is
        ' not a column of the grid, the remaining columns are left as they were, while earlier
        ' ones keep the settings they already received.
        Try
            ' Arguments per call are the column key, the header text variable, a format string
            ' (empty means none is passed), a width, two HAlign values and a position. Positions
            ' run without gaps from 0 here to 33 on the last call, so inserting a column means
            ' renumbering the ones after it.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ, "", 160, HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The standard .NET custom date pattern gives day.month.year with a 24-hour clock and
            ' seconds, so an evening time shows as 21 rather than 9.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_vrijeme", str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm:ss", 160, HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            ' The first four columns use HAlign.Left for both alignment arguments. From ks_name
            ' onward, every call passes HAlign.Center for both.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "np_name", str_GridHeader_PLACANJE, "", 100, HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 110, HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "ks_name", str_GridHeader_KASA, "", 60, HAlign.Center, Infragistics.Win.HAlign.Center, 4)
            ' N2 is the standard .NET numeric format with two decimals and group separators. A
            ' value of 1234.5 becomes 1,234.50 under an English culture, and the separators follow
            ' the current culture.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_popust", str_GridHeader_POPUST_SHORT, "N2", 60, HAlign.Center, Infragistics.Win.HAlign.Center, 5)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "tv_ime", str_GridHeader_TVRTKA, "", 110, HAlign.Center, Infragistics.Win.HAlign.Center, 6)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "tv_oib", str_GridHeader_OIB, "", 90, HAlign.Center, Infragistics.Win.HAlign.Center, 7)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "na_ime", str_GridHeader_OSOBA, "", 110, HAlign.Center, Infragistics.Win.HAlign.Center, 8)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_tot_pov_naknada", str_GridHeader_P_NAK, "N2", 80, HAlign.Center, Infragistics.Win.HAlign.Center, 9)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_pdv", str_GridHeader_PDV, "N2", 80, HAlign.Center, Infragistics.Win.HAlign.Center, 10)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_iznos", str_GridHeader_IZNOS, "N2", 100, HAlign.Center, Infragistics.Win.HAlign.Center, 11)

            ' Positions 12 onward cover the note and the fiscal columns that the MAIN_3, MAIN_4
            ' and MAIN_6 views show.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_napomena", str_GridHeader_NAPOMENA, "", 130, HAlign.Center, Infragistics.Win.HAlign.Center, 12)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_uuid", str_GridHeader_FISK_UUID, "", 170, HAlign.Center, Infragistics.Win.HAlign.Center, 13)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_vrijeme_slanja", str_GridHeader_VRIJEME_SLANJA, "dd.MM.yyyy HH:mm:ss", 160, HAlign.Center, Infragistics.Win.HAlign.Center, 14)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_vrijeme_obrade", str_GridHeader_VRIJEME_OBRADE, "dd.MM.yyyy HH:mm:ss", 160, HAlign.Center, Infragistics.Win.HAlign.Center, 15)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_jir", str_GridHeader_JIR_RACUNA, "", 180, HAlign.Center, Infragistics.Win.HAlign.Center, 16)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_paragon_broj", str_GridHeader_PARAGON_BROJ, "", 130, HAlign.Center, Infragistics.Win.HAlign.Center, 17)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_zastitni_kod", str_GridHeader_ZASTITNI_KOD, "", 190, HAlign.Center, Infragistics.Win.HAlign.Center, 18)
            ' The three columns at positions 19, 20 and 22 get a width of 40, the narrowest in
            ' this list after rz_fis_type's 30.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_naknadna_dostava_str", str_GridHeader_NAKN_DOSTAVA, "", 40, HAlign.Center, Infragistics.Win.HAlign.Center, 19)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_storno_sign", str_GridHeader_STORNO_SIGN, "", 40, HAlign.Center, Infragistics.Win.HAlign.Center, 20)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_racun_source_broj_full", str_GridHeader_RACUN_POVEZNICA, "", 130, HAlign.Center, Infragistics.Win.HAlign.Center, 21)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_np", str_GridHeader_NP, "", 40, HAlign.Center, Infragistics.Win.HAlign.Center, 22)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_nap_uuid", str_GridHeader_FISK_NAP_UUID, "", 140, HAlign.Center, Infragistics.Win.HAlign.Center, 23)
            ' This column's pattern omits seconds, unlike the other three date columns here, which
            ' use dd.MM.yyyy HH:mm:ss.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_nap_vrijeme_slanja", str_GridHeader_NAP_VRIJEME_SLANJA, "dd.MM.yyyy HH:mm", 140, HAlign.Center, Infragistics.Win.HAlign.Center, 24)

            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_nap_iznos", str_GridHeader_NAP_IZNOS, "N2", 140, HAlign.Center, Infragistics.Win.HAlign.Center, 25)
            ' The key is written in upper case, and the MAIN_6 routine uses the same spelling when
            ' it unhides and sizes this column.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "NP_NAZIV_NAPOJNICA", str_GridHeader_NAP_PLACANJE, "", 140, HAlign.Center, Infragistics.Win.HAlign.Center, 26)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_nap_np", str_GridHeader_NAP_NP, "", 140, HAlign.Center, Infragistics.Win.HAlign.Center, 27)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_nap_fiskalizirano_str", str_GridHeader_FISKALIZIRANO, "", 140, HAlign.Center, Infragistics.Win.HAlign.Center, 28)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis2_id", str_GridHeader_FISK_ID, "", 60, HAlign.Center, Infragistics.Win.HAlign.Center, 29)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis2_br_narudzbenice", str_GridHeader_NARUDZBENICA, "", 70, HAlign.Center, Infragistics.Win.HAlign.Center, 30)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis2_posrednik", str_GridHeader_POSREDNIK, "", 80, HAlign.Center, Infragistics.Win.HAlign.Center, 31)
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis2_status_bpos", str_GridHeader_STATUS, "", 80, HAlign.Center, Infragistics.Win.HAlign.Center, 32)
            ' rz_fis_type takes the last position, 33, with width 30. The MAIN_1, MAIN_2 and
            ' MAIN_7 views show it, also at width 30.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(in_UltraGrid_Main, "rz_fis_type", str_GridHeader_F, "", 30, HAlign.Center, Infragistics.Win.HAlign.Center, 33)

        Catch ex As Exception
            ' The numeric prefix identifies this routine in the error file. The full exception
            ' text, including the stack trace, follows on a new line.
            Call mod_log_ErrorFileWrite("8365786" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shows 11 bill columns, from number and time through tax, amount and rz_fis_type, with a
    ''' 9-point Tahoma font.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_1(ByRef inGrid As UltraGrid)

        Try

            ' Each MAIN routine except MAIN_6 assigns a new Font, so the last routine called
            ' decides the size: 9 points here, 8 in MAIN_3 and MAIN_4.
            inGrid.Font = New Font("Tahoma", 9, FontStyle.Regular)

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' The column count is read once before the loop, and each column is hidden by index.
            ' If band 0 has no columns, the range is 0 To -1 and the loop runs zero times. The
            ' keyed lookups below then throw and land in the Catch.
            For cnt = 0 To act_count - 1

                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True

            Next cnt

            ' Only the keys listed below become visible again. Any other column in band 0,
            ' including one added to the data source later, stays hidden until a key line is added
            ' here.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("ks_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_popust").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("tv_ime").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_pdv").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_type").Hidden = False

            ' Widths are set directly on the column objects after the visibility pass. Every
            ' column unhidden above gets a width here, so the two lists must be kept in step when
            ' a column is added.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("ks_name").Width = 40
            inGrid.DisplayLayout.Bands(0).Columns("rz_popust").Width = 50
            inGrid.DisplayLayout.Bands(0).Columns("tv_ime").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Width = 70
            inGrid.DisplayLayout.Bands(0).Columns("rz_pdv").Width = 80
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_type").Width = 30

            '-----------------------------------------------------------------------------------------------

        Catch ex As Exception

            ' A lookup of a key that band 0 lacks throws here. Every line after it in the Try is
            ' skipped, so some columns may end up visible without their widths.
            Call mod_log_ErrorFileWrite("8134442" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' A shorter view than MAIN_1. It drops discount, company, fee and tax, and adds the note
    ''' column rz_napomena.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_2(ByRef inGrid As UltraGrid)

        Try

            ' The font size is 9 points, the same as MAIN_1.
            inGrid.Font = New Font("Tahoma", 9, FontStyle.Regular)

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' Every column is hidden first, so no visibility left over from a previously applied
            ' view survives.
            For cnt = 0 To act_count - 1

                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True

            Next cnt

            ' Eight columns are made visible: number, time, payment, employee, register, amount,
            ' note and rz_fis_type.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("ks_name").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_napomena").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_type").Hidden = False

            ' Widths here differ from MAIN_1 for the same keys. For example, rz_vrijeme is 120
            ' here and 110 in MAIN_1, so each view keeps its own values.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Width = 120
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("ks_name").Width = 40

            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_napomena").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_type").Width = 30

            '-----------------------------------------------------------------------------------------------

        Catch ex As Exception

            ' Each MAIN routine logs its own code, except that MAIN_7 reuses this routine's
            ' neighbour MAIN_1's code, 8134442.
            Call mod_log_ErrorFileWrite("8134443" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' A fiscal view with an 8-point font. It shows bill number, payment and amount next to the
    ''' fiscal send and processing times and the related fiscal columns.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_3(ByRef inGrid As UltraGrid)

        Try

            ' The font size is 8 points, smaller than in the bill-detail views, which fits more
            ' fiscal columns.
            inGrid.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' All columns are hidden first. The columns shown afterwards are only those unhidden
            ' by key below.
            For cnt = 0 To act_count - 1

                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True

            Next cnt

            ' Nine columns are visible. No time, employee or register column is shown, only the
            ' bill number, payment and amount with six rz_fis_ columns.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_jir").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_np").Hidden = False

            ' Each of the nine visible columns gets a width below. The two date columns get 110
            ' each, while FULL passes 160 for them.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Width = 90


            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_slanja").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_vrijeme_obrade").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_jir").Width = 140
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Width = 40
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_np").Width = 30

            '-----------------------------------------------------------------------------------------------

        Catch ex As Exception

            ' Any missing key among the nine lookups above ends the routine here, after the code
            ' is logged.
            Call mod_log_ErrorFileWrite("8134444" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' A second fiscal view with an 8-point font, centred on identifiers: UUID, JIR, paragon
    ''' number, protection code, storno sign and the linked source bill number.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_4(ByRef inGrid As UltraGrid)

        Try

            ' The font is 8 points, the same as MAIN_3.
            inGrid.Font = New Font("Tahoma", 8, FontStyle.Regular)

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' Every column in band 0 is hidden by index before the keyed unhide below.
            For cnt = 0 To act_count - 1
                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True
            Next cnt

            ' Ten columns are visible: bill number, amount and eight rz_fis_ columns.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_uuid").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_jir").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_np").Hidden = False

            ' The narrowest widths are 30, for the deferred-delivery, storno and rz_fis_np
            ' columns.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 70

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_uuid").Width = 120
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_jir").Width = 120
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_paragon_broj").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_zastitni_kod").Width = 120
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_naknadna_dostava_str").Width = 30
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_storno_sign").Width = 30

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_racun_source_broj_full").Width = 100

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_np").Width = 30

            '-----------------------------------------------------------------------------------------------


        Catch ex As Exception
            ' The error is logged under code 8134445, and nothing is rethrown.
            Call mod_log_ErrorFileWrite("8134445" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' A customer-oriented view with a 9-point font. It shows company name, OIB and person name
    ''' with tax and amount, but no fiscal column and not rz_fis_type.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_5(ByRef inGrid As UltraGrid)

        Try

            ' The font size is 9 points.
            inGrid.Font = New Font("Tahoma", 9, FontStyle.Regular)

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' The loop hides every column, so the ten keys below are the only ones visible
            ' afterwards.
            For cnt = 0 To act_count - 1
                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True
            Next cnt


            ' Ten columns are visible, including tv_oib and na_ime, which no other MAIN routine
            ' shows.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_popust").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("tv_ime").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("tv_oib").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("na_ime").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_pdv").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False

            ' All ten visible columns get a width. The three customer columns each get 90.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Width = 120
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_popust").Width = 40
            inGrid.DisplayLayout.Bands(0).Columns("tv_ime").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("tv_oib").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("na_ime").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_pdv").Width = 70
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 80

            '-----------------------------------------------------------------------------------------------


        Catch ex As Exception
            ' This code has more digits than the 81344xx codes of MAIN_1 to MAIN_4.
            Call mod_log_ErrorFileWrite("545423424" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' A tip view that shows the bill basics with six tip-related columns. Unlike the other MAIN
    ''' routines, it does not set a font.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_6(ByRef inGrid As UltraGrid)

        ' No Font is assigned in this routine, so the grid keeps whatever font it already had,
        ' which may be one set by an earlier call to another routine here.
        Try

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' All columns are hidden before the eleven keys below are unhidden.
            For cnt = 0 To act_count - 1

                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True

            Next cnt

            ' Eleven columns are visible: five bill columns, then the rz_fis_nap_ columns and
            ' NP_NAZIV_NAPOJNICA.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_uuid").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_vrijeme_slanja").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_np").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("NP_NAZIV_NAPOJNICA").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_iznos").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_fiskalizirano_str").Hidden = False


            ' Every visible column gets a width. The two yes/no-style string columns rz_fis_nap_np
            ' and rz_fis_nap_fiskalizirano_str get 30 each.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Width = 110

            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 60

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_uuid").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_vrijeme_slanja").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_np").Width = 30
            inGrid.DisplayLayout.Bands(0).Columns("NP_NAZIV_NAPOJNICA").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_iznos").Width = 60
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_nap_fiskalizirano_str").Width = 30

            '-----------------------------------------------------------------------------------------------

        Catch ex As Exception

            ' The error is logged under code 812324, and the grid keeps whatever changes were
            ' applied before the exception.
            Call mod_log_ErrorFileWrite("812324" & vbNewLine & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Has the same columns as MAIN_1 without ks_name, plus rz_fis2_id, rz_fis2_posrednik and
    ''' rz_fis2_status_bpos. It uses a 9-point font.
    ''' </summary>
    Public Sub mod_ultra_grid_racun_SetAppereance_BillList_MAIN_7(ByRef inGrid As UltraGrid)

        Try

            ' The font size is 9 points, as in MAIN_1.
            inGrid.Font = New Font("Tahoma", 9, FontStyle.Regular)

            Dim i As Integer
            Dim act_count As Integer
            Dim cnt As Integer

            '-----------------------------------------------------------------------------------------------
            'set ULTRAGRID
            act_count = inGrid.DisplayLayout.Bands(0).Columns.Count
            ' Every column is hidden by index before the keyed unhide.
            For cnt = 0 To act_count - 1

                inGrid.DisplayLayout.Bands(0).Columns(cnt).Hidden = True

            Next cnt

            ' Thirteen columns are visible. rz_fis2_br_narudzbenice, which FULL also configures,
            ' is not among them and stays hidden.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_popust").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("tv_ime").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_pdv").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Hidden = False

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis2_id").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis2_posrednik").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis2_status_bpos").Hidden = False
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_type").Hidden = False


            ' Widths for the nine bill columns mostly match MAIN_1. tv_ime is 110 here and 90
            ' there, rz_tot_pov_naknada is 60 here and 70 there, and rz_pdv and rz_iznos are also
            ' narrower.
            inGrid.DisplayLayout.Bands(0).Columns("rz_broj_full").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("rz_vrijeme").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("np_name").Width = 100
            inGrid.DisplayLayout.Bands(0).Columns("dj_name").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("rz_popust").Width = 50
            inGrid.DisplayLayout.Bands(0).Columns("tv_ime").Width = 110
            inGrid.DisplayLayout.Bands(0).Columns("rz_tot_pov_naknada").Width = 60
            inGrid.DisplayLayout.Bands(0).Columns("rz_pdv").Width = 70
            inGrid.DisplayLayout.Bands(0).Columns("rz_iznos").Width = 80

            inGrid.DisplayLayout.Bands(0).Columns("rz_fis2_id").Width = 60
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis2_posrednik").Width = 90
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis2_status_bpos").Width = 70
            inGrid.DisplayLayout.Bands(0).Columns("rz_fis_type").Width = 30

            '-----------------------------------------------------------------------------------------------

        Catch ex As Exception

            ' The code 8134442 is the same one MAIN_1 logs, so the stack trace in ex.ToString is
            ' what shows which routine failed.
            Call mod_log_ErrorFileWrite("8134442" & vbNewLine & ex.ToString)

        End Try

    End Sub

End Module
