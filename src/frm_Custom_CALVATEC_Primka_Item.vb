' Shows one PRIMKA in a read-only dialog: its header labels, a grid of its item rows, and totals
' recounted from those rows. The caller must call SetData before the form is shown. SetData copies
' the item table, adds a per-row marza_ukupno column, binds the grid to the copy's DefaultView and
' fills the header labels. The Load handler then sums the rows and shows how far the header
' amounts differ from the counted ones. Current_Obj is the state every data method reads, and the
' labels also act as storage, because amounts are parsed back from their text. Buttons re-sort the
' rows through a picker dialog, print, or export the grid to an .xls file, and Escape or the
' cancel button closes the dialog.
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Custom_CALVATEC_Primka_Item
    '-----------
    'READ ONLY
    '-----------
    Public Current_Obj As cls_sklad_PRIMKA_Item
    Dim ValidationDbl As Double = 0

    '-----------
    'BROJAC
    '-----------
    Dim var_ListView_Index As Integer = 0


#Region " Form Low Level Functionality "

    '###############################################################
    '###############################################################

    Public Sub New()
        ' Display_GUI runs here, before any data or text exists, so at this point only skin
        ' colours and styles are applied; label texts come later from SetData and the Load
        ' handler.
        MyBase.New()
        Try
            '------------------------
            '-- inicijalizacija --
            '------------------------
            InitializeComponent()

            '------------------------
            '-- GUI --
            '------------------------
            Display_GUI()
            '------------------------
            '-- CONFIGURATION RELATED --
            '------------------------
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                ' With the toolbar option on, the form keeps a fixed single border; otherwise it
                ' is shown with no border at all.
                Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = FormBorderStyle.None
            End If
        Catch ex As Exception
            ' Each handler in this class writes its own numeric code ahead of the exception text,
            ' so a log entry can be traced back to the handler that failed; a failure here is
            ' swallowed and the form object is still created.
            Call mod_log_ErrorFileWrite("85201000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on first show, after the caller has already called SetData. The recount reads the
    ''' header label texts that SetData wrote, so if SetData was never called, Current_Obj is
    ''' Nothing and the recount falls into its catch, which shows zeroed count labels.
    ''' </summary>
    Private Sub frm_adminSklad_PrimkeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '------------------------
            '-- postavljam static labels --
            '------------------------
            Call SetAllStaticStrings()
            '------------------------
            '-- recalculate and redisplay datas
            '------------------------
            Call RecalculateAndRedisplay_Count_Data()
            ' Refreshes the caption after the recount so it shows the bound row count and the sort
            ' description set during SetData.
            Call Redisplay_GridHeader()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_adminSklad_PrimkeDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            '--------------
            'FORM KEY DOWN
            '--------------
            Select Case e.KeyCode
                ' Escape closes the modal dialog with OK, not Cancel. Assigning DialogResult on a
                ' form shown with ShowDialog hides it and returns that value to the caller, while
                ' the cancel button returns Cancel instead.
                Case Keys.Escape
                    '------------------
                    'MAIN - EXIT & OK
                    '------------------
                    Me.DialogResult = DialogResult.OK
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " Form Low Level SUBS "

    '###############################################################
    '#####                                                        ##
    '##################   Form LOAD/SHOW SUBS     ##################
    '#####                                                        ##
    '###############################################################

    Sub SetAllStaticStrings()
        Try
            ' Two pairs of labels reuse the same text: lbl_Stat_5 and lbl_Stat_13 both get the PDV
            ' string, and lbl_Stat_12 and lbl_Stat_17 both get the OSNOVICA string.
            lbl_Stat_1.Text = str_PT_BROJ_PRIMKE
            lbl_Stat_2.Text = str_PT_DOBAVLJAC
            lbl_Stat_3.Text = str_PT_DATUM_PRIMKE
            lbl_Stat_4.Text = str_PT_IZNOS
            lbl_Stat_5.Text = str_PT_PDV
            lbl_Stat_6.Text = str_PT_DATUM_KNJIZENJA
            lbl_Stat_7.Text = str_PT_NAPOMENA
            lbl_Stat_8.Text = str_PT_UKUPNO
            lbl_Stat_9.Text = str_PT_DATUM_DOSPIJECA
            lbl_Stat_10.Text = str_PT_SISTEMSKI_BROJ
            lbl_Stat_12.Text = str_PT_OSNOVICA
            lbl_Stat_13.Text = str_PT_PDV
            lbl_Stat_17.Text = str_PT_OSNOVICA
            lbl_Stat_20.Text = str_PT_STORNO_OZNAKA
            lbl_Stat_21.Text = str_PT_STORNO_SIST_BROJ
            lbl_Stat_22.Text = str_PT_STORNO_BROJ

            lbl_Stat_23.Text = str_PT_VPC_ZADUZENJE
            lbl_Stat_24.Text = str_PT_PDV_ZADUZENJE
            lbl_Stat_25.Text = str_PT_MPC_ZADUZENJE
            lbl_Stat_26.Text = str_PT_ZPC_DOKUMENT
            lbl_Stat_27.Text = str_PT_UK_POV_NAK
            lbl_Stat_28.Text = str_PT_STATUS

            Me.Text = frm_Primka_MainLabel_PREGLED_PRIMKE
            ' The window title always uses the plain review title. The big caption uses it only
            ' when the configured value is 0, and any other value gives the KALKULACIJE variant.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = 0 Then
                lbl_main.Text = frm_Primka_MainLabel_PREGLED_PRIMKE
            Else
                lbl_main.Text = frm_Primka_MainLabel_PREGLED_PRIMKE_KALKULACIJE
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a PRIMKA for display and must run before the form is shown. It replaces InObj's item
    ''' table and view with an annotated copy, so the caller's object is changed in place and keeps
    ''' pointing at the copy after the dialog closes.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_PRIMKA_Item)
        Try

            'koristi novu tabele
            'dodaje u nju marzu
            '================================
            Dim NewTable As DataTable
            Dim Rabat_Postotak As Double
            Dim Marza_Postotak As Double
            Dim NCJ_Bez_ZT As Double
            Dim ZT_Nabv As Double
            Dim Nova_VPC As Double
            Dim VPC As Double
            Dim NCJ_Sa_ZT As Double

            ' Copy takes both structure and rows, so adding marza_ukupno and writing into it
            ' changes only the copy, never the table InObj held on entry.
            NewTable = InObj.ArtikliList_DTable.Copy
            NewTable.Columns.Add("marza_ukupno", GetType(System.Double))
            '------------------------
            '-- repopulacija datatable-a sa datama koji nedostaju
            '-- marza ukupno, marza % 
            '------------------------
            Dim Rw As DataRow = Nothing
            For Each Rw In NewTable.Rows

                ' Each cell passes through the DB-to-app helper before CDbl. ps_tot_osnovica,
                ' ps_ar_zavisni_trosak_vpc and ps_zaduzenje_vpc feed the value stored per row,
                ' while ps_ar_cijena_vpc and ps_calc_vpc feed the second calculation.
                NCJ_Bez_ZT = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Rw.Item("ps_ar_cijena_vpc")))
                ZT_Nabv = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Rw.Item("ps_ar_zavisni_trosak_vpc")))
                Nova_VPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Rw.Item("ps_calc_vpc")))
                NCJ_Sa_ZT = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Rw.Item("ps_tot_osnovica")))
                VPC = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(Rw.Item("ps_zaduzenje_vpc")))

                ' Only Marza_Postotak is written back into the row; the grid shows it in the
                ' marza_ukupno column that InitializeLayout configures.
                Marza_Postotak = mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE(NCJ_Sa_ZT, ZT_Nabv, VPC)
                Rabat_Postotak = mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK(NCJ_Bez_ZT, ZT_Nabv, Nova_VPC)
                Rw.Item("marza_ukupno") = Marza_Postotak
            Next

            '------------------------
            '-- postavljam DataView
            '------------------------
            InObj.ArtikliList_DView = Nothing

            '------------------------
            '-- postavljam reference na trenutni artikal (trenutni artikl lista) --
            '------------------------
            InObj.ArtikliList_DTable = NewTable
            InObj.ArtikliList_DView = InObj.ArtikliList_DTable.DefaultView

            ' From here on the form and the caller share one object, so anything later written
            ' through Current_Obj, such as sort index or recounted totals, is visible to the
            ' caller.
            Me.Current_Obj = InObj

            '------------------------
            '-- postavljam primka podatke --
            '------------------------
            lbl_sys_broj.Text = Current_Obj.RedniBrojUSistemu
            lbl_broj.Text = Current_Obj.Broj
            If Current_Obj.Status = True Then
                lbl_status.Text = str_DA
            Else
                lbl_status.Text = str_NE
            End If
            lbl_dobavljac.Text = Current_Obj.Dobavljac.Naziv
            lbl_dobavljac_id.Text = Current_Obj.Dobavljac.ID
            ' Year 1 is what an unset DateTime holds by default, so such a date shows as an empty
            ' label rather than 01.01.0001. The same test applies to the posting and due dates
            ' below.
            If Current_Obj.Time.Year = 1 Then
                lbl_datum.Text = ""
            Else
                lbl_datum.Text = (Current_Obj.Time.ToString("dd.MM.yyyy"))
            End If
            If Current_Obj.Time_Knjizenja.Year = 1 Then
                lbl_datumKnjizenja.Text = ""
            Else
                ' The posting date is the only one shown with hours and minutes; the document and
                ' due dates show the day only.
                lbl_datumKnjizenja.Text = (Current_Obj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm"))
            End If
            If Current_Obj.Time_Dospijece.Year = 1 Then
                lbl_datumDospijeca.Text = ""
            Else
                lbl_datumDospijeca.Text = (Current_Obj.Time_Dospijece.ToString("dd.MM.yyyy"))
            End If
            lbl_napomena.Text = Current_Obj.Napomena

            ' A Storno_ID of -1 means no reversal document is linked, so all three reversal labels
            ' are blanked. ZPC_ID uses the same -1 convention just below.
            If Current_Obj.Storno_ID = -1 Then
                lbl_storno_sign.Text = ""
                lbl_storno_sys_broj.Text = ""
                lbl_storno_broj.Text = ""
            Else
                lbl_storno_sign.Text = Current_Obj.StornoSign
                lbl_storno_sys_broj.Text = Current_Obj.Storno_pr_sys_broj
                lbl_storno_broj.Text = Current_Obj.Storno_pr_broj
            End If
            If Current_Obj.ZPC_ID = -1 Then
                lbl_ZPC_dokument.Text = ""
            Else
                lbl_ZPC_dokument.Text = Current_Obj.ZPC_Broj
            End If
            ' This format groups thousands and keeps two decimals, with separators taken from the
            ' current culture, so 1234.5 shows as 1.234,50 under a Croatian culture and 1,234.50
            ' under an English one.
            lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
            lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
            lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")

            ' The count, offset and charge labels filled here show the stored values only until
            ' the Load handler recounts them from the rows.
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
            '------------------------
            '-- postavljam griddata --
            '------------------------
            UltraGrid_Main.DataSource = Me.Current_Obj.ArtikliList_DView

            ' Every SetData call resets sorting to index 0 (ascending ps_id_pk), whatever sort
            ' index the object carried before.
            Current_Obj.SortBy_Index = 0
            Call Apply_GridListSort()
            Call Redisplay_GridHeader()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###############################################################
    '#####                                                        ##
    '##################   Form OK/DB SUBS         ##################
    '#####                                                        ##
    '###############################################################

    Public Function GetActualPrimkaObjectForDataBase() As cls_sklad_PRIMKA_Item
        Try

            Current_Obj.Broj = lbl_broj.Text.Trim
            ' CInt throws on an empty or non-numeric supplier id label. The catch then returns
            ' Current_Obj with only Broj already updated from the labels.
            Current_Obj.Dobavljac.ID = CInt(lbl_dobavljac_id.Text)
            Current_Obj.Dobavljac.Naziv = lbl_dobavljac.Text
            Current_Obj.Napomena = lbl_napomena.Text.Trim

            Current_Obj.Iznos_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_netto.Text)
            Current_Obj.Iznos_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_pdv.Text)
            Current_Obj.Iznos_Total = mod_convert_data_STRING_To_DOUBLE(lbl_ukupno.Text)

            Current_Obj.Iznos_Count_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_Count_NETTO.Text)
            Current_Obj.Iznos_Count_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_Count_PDV.Text)
            Current_Obj.Iznos_Count_Total = mod_convert_data_STRING_To_DOUBLE(lbl_Count_TOTAL.Text)

            ' Once RecalculateAndRedisplay_Count_Data has run, the offset labels hold text wrapped
            ' in parentheses, so these three values depend on how the string helper treats those
            ' characters.
            Current_Obj.Iznos_Offset_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Offset_NETTO.Text)
            Current_Obj.Iznos_Offset_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Offset_PDV.Text)
            Current_Obj.Iznos_Offset_Total = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Offset_TOTAL.Text)

            Current_Obj.Iznos_Zaduzenje_PovNaknada = mod_convert_data_STRING_To_DOUBLE(lbl_Count_Pov_Naknada.Text)
            Current_Obj.Iznos_Zaduzenje_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_count_zaduzenje_VPC.Text)
            Current_Obj.Iznos_Zaduzenje_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_count_zaduzenje_PDV.Text)
            Current_Obj.Iznos_Zaduzenje_Total = mod_convert_data_STRING_To_DOUBLE(lbl_count_zaduzenje_MPC.Text)

            GetActualPrimkaObjectForDataBase = Current_Obj
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201006" & vbNewLine & ex.ToString)
            GetActualPrimkaObjectForDataBase = Current_Obj
        End Try
    End Function

    ''' <summary>
    ''' Recounts the totals from the item rows and compares them with the header amounts. The header
    ''' amounts come from the labels, not from Current_Obj, so whatever SetData or
    ''' Redisplay_PrimkaHeader last wrote there is the reference.
    ''' </summary>
    Public Sub RecalculateAndRedisplay_Count_Data()
        '#############################################################################
        '#############################################################################
        Try
            '------------------------
            '-- Setting Data Primke Parameters from GUI in object --
            '-- so I can output real values --
            '------------------------
            Current_Obj.Iznos_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_netto.Text)
            Current_Obj.Iznos_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_pdv.Text)
            Current_Obj.Iznos_Total = mod_convert_data_STRING_To_DOUBLE(lbl_ukupno.Text)

            ' All counted and charge totals restart at zero, so repeated calls recount rather than
            ' add onto earlier sums.
            Current_Obj.Iznos_Count_Netto = 0
            Current_Obj.Iznos_Count_PDV = 0
            Current_Obj.Iznos_Count_Total = 0

            Current_Obj.Iznos_Zaduzenje_PovNaknada = 0
            Current_Obj.Iznos_Zaduzenje_Netto = 0
            Current_Obj.Iznos_Zaduzenje_PDV = 0
            Current_Obj.Iznos_Zaduzenje_Total = 0

            '#############################################################################
            '#############################################################################
            Dim i As Integer
            ' Walks the DataView, so rows the view excludes, such as deleted rows under its
            ' default row state filter, are not counted; sort order does not change the sums. An
            ' empty view leaves every total at zero.
            For i = 0 To Current_Obj.ArtikliList_DView.Count - 1
                ' Each running sum is rounded to two decimals after every addition. Two rows of
                ' 10.004 give 10.00, then round(10.00 + 10.004) = 20.00, not the 20.01 that
                ' rounding the raw 20.008 once would give.
                Current_Obj.Iznos_Count_Netto = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Count_Netto + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_tot_osnovica"))), 2)
                Current_Obj.Iznos_Count_PDV = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Count_PDV + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_tot_pdv"))), 2)
                Current_Obj.Iznos_Count_Total = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Count_Total + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_tot_ukupno"))), 2)

                Current_Obj.Iznos_Zaduzenje_PovNaknada = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_PovNaknada + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_tot_pov_naknada"))), 2)
                Current_Obj.Iznos_Zaduzenje_Netto = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_Netto + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_zaduzenje_vpc"))), 2)
                Current_Obj.Iznos_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_PDV + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_zaduzenje_pdv"))), 2)
                Current_Obj.Iznos_Zaduzenje_Total = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_Total + (mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i).Item("ps_zaduzenje_mpc"))), 2)
            Next

            ' Offset is header minus counted. A header netto of 100.00 with rows summing to 99.50
            ' gives 0.50, shown as (0.50); an exact match gives 0 and the label is hidden below.
            Current_Obj.Iznos_Offset_Netto = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Netto - Current_Obj.Iznos_Count_Netto, 2)
            Current_Obj.Iznos_Offset_PDV = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_PDV - Current_Obj.Iznos_Count_PDV, 2)
            Current_Obj.Iznos_Offset_Total = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Total - Current_Obj.Iznos_Count_Total, 2)

            ' The header amounts are written back in the display format after being parsed, so
            ' their label text is normalised to two decimals with grouping.
            lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
            lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
            lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")

            lbl_Count_NETTO.Text = Current_Obj.Iznos_Count_Netto.ToString("####,##0.00")
            lbl_Count_PDV.Text = Current_Obj.Iznos_Count_PDV.ToString("####,##0.00")
            lbl_Count_TOTAL.Text = Current_Obj.Iznos_Count_Total.ToString("####,##0.00")

            lbl_Count_Offset_NETTO.Text = "(" + Current_Obj.Iznos_Offset_Netto.ToString("####,##0.00") + ")"
            lbl_Count_Offset_PDV.Text = "(" + Current_Obj.Iznos_Offset_PDV.ToString("####,##0.00") + ")"
            lbl_Count_Offset_TOTAL.Text = "(" + Current_Obj.Iznos_Offset_Total.ToString("####,##0.00") + ")"
            ' The equality test is exact: both operands were already rounded to two decimals and
            ' the difference was rounded again, so any real mismatch is at least 0.01 and stays
            ' visible.
            If Current_Obj.Iznos_Offset_Netto = 0 Then
                lbl_Count_Offset_NETTO.Visible = False
            Else
                lbl_Count_Offset_NETTO.Visible = True
            End If
            If Current_Obj.Iznos_Offset_PDV = 0 Then
                lbl_Count_Offset_PDV.Visible = False
            Else
                lbl_Count_Offset_PDV.Visible = True
            End If
            If Current_Obj.Iznos_Offset_Total = 0 Then
                lbl_Count_Offset_TOTAL.Visible = False
            Else
                lbl_Count_Offset_TOTAL.Visible = True
            End If

            lbl_Count_Pov_Naknada.Text = Current_Obj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00")
            lbl_count_zaduzenje_VPC.Text = Current_Obj.Iznos_Zaduzenje_Netto.ToString("####,##0.00")
            lbl_count_zaduzenje_PDV.Text = Current_Obj.Iznos_Zaduzenje_PDV.ToString("####,##0.00")
            lbl_count_zaduzenje_MPC.Text = Current_Obj.Iznos_Zaduzenje_Total.ToString("####,##0.00")
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201007" & vbNewLine & ex.ToString)

            ' On any failure, including Current_Obj or its view being Nothing, the count labels
            ' show zero and the offsets are hidden. These literals use a comma decimal separator
            ' rather than the culture format used above, and the header and charge labels keep
            ' whatever they held.
            lbl_Count_NETTO.Text = "0,00"
            lbl_Count_PDV.Text = "0,00"
            lbl_Count_TOTAL.Text = "0,00"
            lbl_Count_Offset_NETTO.Text = "(0,00)"
            lbl_Count_Offset_PDV.Text = "(0,00)"
            lbl_Count_Offset_TOTAL.Text = "(0,00)"
            lbl_Count_Offset_NETTO.Visible = False
            lbl_Count_Offset_PDV.Visible = False
            lbl_Count_Offset_TOTAL.Visible = False
        End Try
    End Sub

    ' ##############################################################################
    ' ##############################################################################

    Public Function GetNextFree_ID() As Integer
        Dim RowMain As UltraGridRow
        Dim varMAX As Integer = 0
        Dim varAKTUELNI As Integer = 0

        For Each RowMain In UltraGrid_Main.Rows
            varAKTUELNI = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(RowMain.Cells("ps_id_pk").Value))
            If varMAX < varAKTUELNI Then
                varMAX = varAKTUELNI
            End If
        Next

        varMAX = varMAX + 1
        Return varMAX
    End Function

    ''' <summary>
    ''' Builds the list the sort picker shows. Each SortIndex must match a Case in
    ''' Apply_GridListSort, since the chosen row's index is what that method switches on.
    ''' </summary>
    Public Function CreateSortByList() As DataTable
        Dim DTable As New DataTable

        DTable.Columns.Add("SortIndex", GetType(System.Int32))
        DTable.Columns.Add("SortByName", GetType(System.String))

        DTable.Rows.Add(New Object() {0, str_SortBy_VRIJEME_UNOSA})
        DTable.Rows.Add(New Object() {1, str_SortBy_NAZIV_ARTIKLA})
        DTable.Rows.Add(New Object() {2, str_SortBy_GRUPA})
        DTable.Rows.Add(New Object() {3, str_SortBy_NABAVNA_CIJENA})
        DTable.Rows.Add(New Object() {4, str_SortBy_KOLICINA})
        DTable.Rows.Add(New Object() {5, str_SortBy_IZNOS_NABAVE})
        DTable.Rows.Add(New Object() {6, str_SortBy_IZNOS_ZADUZENJA})

        Return DTable
    End Function

    Public Sub Apply_GridListSort()
        Try
            ' Indices 0 to 6 each set one ascending sort column and a matching description. Any
            ' other index leaves both the view's sort and the description as they were.
            Select Case Current_Obj.SortBy_Index
                Case 0
                    ' Index 0 sorts by ps_id_pk and is paired with the entry-time description from
                    ' the picker list.
                    Current_Obj.ArtikliList_DView.Sort = "ps_id_pk"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME_UNOSA
                Case 1
                    Current_Obj.ArtikliList_DView.Sort = "ar_naziv"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    Current_Obj.ArtikliList_DView.Sort = "ga_name"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA
                Case 3
                    Current_Obj.ArtikliList_DView.Sort = "ps_ar_cijena_vpc"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NABAVNA_CIJENA
                Case 4
                    Current_Obj.ArtikliList_DView.Sort = "ps_ar_kolicina"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA
                Case 5
                    Current_Obj.ArtikliList_DView.Sort = "ps_tot_ukupno"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS_NABAVE
                Case 6
                    Current_Obj.ArtikliList_DView.Sort = "ps_zaduzenje_mpc"

                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS_ZADUZENJA
            End Select

            ' Sorting reorders the bound rows, so the active row can move out of sight; scrolling
            ' the first row scroll region to it brings it back into view.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8522110029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Redisplay_GridHeader()
        Try
            ' The caption has two lines: the item caption with the grid's top-level row count,
            ' then the description Apply_GridListSort stored. It must run after sorting, or the
            ' second line still names the previous sort.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count & vbNewLine & Current_Obj.SortBy_Description
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8523110029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###############################################################
    '#####                                                        ##
    '##################   Form CALCULATE AUTO SUBS    ##############
    '#####                                                        ##
    '###############################################################

    Public Sub UpdateAndRedisplay_PrimkaHeader()
        Try
            Dim TempObj As cls_sklad_PRIMKA_Item
            ' Round-trips the header through the object: labels are parsed into Current_Obj, then
            ' Redisplay_PrimkaHeader formats them again, so amounts come back with two decimals
            ' and Broj and Napomena come back trimmed.
            TempObj = GetActualPrimkaObjectForDataBase()

            Call Redisplay_PrimkaHeader()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only the header labels from Current_Obj, using the same date and status rules as
    ''' SetData. The reversal, ZPC, count, offset and charge labels are left untouched.
    ''' </summary>
    Public Sub Redisplay_PrimkaHeader()
        Try
            lbl_sys_broj.Text = Current_Obj.RedniBrojUSistemu
            lbl_broj.Text = Current_Obj.Broj
            If Current_Obj.Status = True Then
                lbl_status.Text = str_DA
            Else
                lbl_status.Text = str_NE
            End If
            lbl_dobavljac.Text = Current_Obj.Dobavljac.Naziv
            lbl_dobavljac_id.Text = Current_Obj.Dobavljac.ID
            If Current_Obj.Time.Year = 1 Then
                lbl_datum.Text = ""
            Else
                lbl_datum.Text = (Current_Obj.Time.ToString("dd.MM.yyyy"))
            End If
            If Current_Obj.Time_Knjizenja.Year = 1 Then
                lbl_datumKnjizenja.Text = ""
            Else
                lbl_datumKnjizenja.Text = (Current_Obj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm"))
            End If
            If Current_Obj.Time_Dospijece.Year = 1 Then
                lbl_datumDospijeca.Text = ""
            Else
                lbl_datumDospijeca.Text = (Current_Obj.Time_Dospijece.ToString("dd.MM.yyyy"))
            End If
            lbl_napomena.Text = Current_Obj.Napomena

            lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
            lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
            lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '###############################################################
    '#####                                                        ##
    '##################   Form  VALIDATE SUBS         ##############
    '#####                                                        ##
    '###############################################################

    Public Function Artikal_Sa_Dvije_MPC_Exists() As Boolean

        Try

            Dim i_index_uzeti As Integer
            Dim i_index_uspored As Integer

            Dim i_ps_ar_id_fk_uzeti As Integer
            Dim d_ps_calc_mpc_uzeti As Double

            Dim i_ps_ar_id_fk_uspored As Integer
            Dim d_ps_calc_mpc_uspored As Double


            ' Compares each pair of rows once, since the inner index starts one past the outer,
            ' which is n(n-1)/2 checks for n rows. Rows for article 12 priced 5.00 and 5.50 return
            ' True; 5.00 and 5.00 do not.
            For i_index_uzeti = 0 To Current_Obj.ArtikliList_DView.Count - 1
                i_ps_ar_id_fk_uzeti = mod_convert_data_DB_To_APP_Get_INTEGER(Current_Obj.ArtikliList_DView.Item(i_index_uzeti).Item("ps_ar_id_fk"))
                d_ps_calc_mpc_uzeti = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i_index_uzeti).Item("ps_calc_mpc"))

                For i_index_uspored = i_index_uzeti + 1 To Current_Obj.ArtikliList_DView.Count - 1
                    i_ps_ar_id_fk_uspored = mod_convert_data_DB_To_APP_Get_INTEGER(Current_Obj.ArtikliList_DView.Item(i_index_uspored).Item("ps_ar_id_fk"))
                    d_ps_calc_mpc_uspored = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i_index_uspored).Item("ps_calc_mpc"))

                    ' VB binds both comparisons before And and evaluates the two = operators left
                    ' to right, so the right side reads (mpc1 = mpc2) = False, meaning the prices
                    ' differ. Prices are compared as raw doubles with no rounding.
                    If i_ps_ar_id_fk_uzeti = i_ps_ar_id_fk_uspored And d_ps_calc_mpc_uzeti = d_ps_calc_mpc_uspored = False Then
                        Return True
                    End If
                Next
            Next

            Return False
        Catch ex As Exception
            ' Exit Function inside the catch returns the Boolean default, False, so an error reads
            ' the same as finding no such article.
            Call mod_log_ErrorFileWrite("85206489" & vbNewLine & ex.ToString)
            Exit Function
        End Try

    End Function


#End Region

#Region " GUI "

    Private Sub Display_GUI()
        Try
            ' Applies skin styles only. The offset labels get the error style so a nonzero
            ' mismatch stands out when shown, and lbl_Stat_23 to 25, 27 and 28 take the second
            ' static style.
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

            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_12)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_13)

            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_17)

            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_20)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_21)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_22)

            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_26)

            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_23)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_24)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_25)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_27)
            SET_GUI_FORMS_LABEL_STATIC2(lbl_Stat_28)

            SET_GUI_FORMS_LABEL_MAIN(lbl_sys_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_dobavljac)
            SET_GUI_FORMS_LABEL_MAIN(lbl_datum)
            SET_GUI_FORMS_LABEL_MAIN(lbl_datumKnjizenja)
            SET_GUI_FORMS_LABEL_MAIN(lbl_datumDospijeca)
            SET_GUI_FORMS_LABEL_MAIN(lbl_napomena)

            SET_GUI_FORMS_LABEL_MAIN(lbl_netto)
            SET_GUI_FORMS_LABEL_MAIN(lbl_pdv)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ukupno)


            SET_GUI_FORMS_LABEL_MAIN(lbl_storno_sign)
            SET_GUI_FORMS_LABEL_MAIN(lbl_storno_sys_broj)
            SET_GUI_FORMS_LABEL_MAIN(lbl_storno_broj)

            SET_GUI_FORMS_LABEL_MAIN(lbl_ZPC_dokument)

            SET_GUI_FORMS_LABEL_MAIN(lbl_status)

            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_NETTO)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_TOTAL)

            SET_GUI_FORMS_LABEL_MAIN(lbl_Count_Pov_Naknada)
            SET_GUI_FORMS_LABEL_MAIN(lbl_count_zaduzenje_VPC)
            SET_GUI_FORMS_LABEL_MAIN(lbl_count_zaduzenje_PDV)
            SET_GUI_FORMS_LABEL_MAIN(lbl_count_zaduzenje_MPC)


            SET_GUI_FORMS_LABEL_ERROR(lbl_Count_Offset_NETTO)
            SET_GUI_FORMS_LABEL_ERROR(lbl_Count_Offset_PDV)
            SET_GUI_FORMS_LABEL_ERROR(lbl_Count_Offset_TOTAL)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Excel)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tisak_A4)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Function GetArtikli_SaRazlicitimCijenama() As DataTable
        'ova forma trenutno ne provjerava ovu promjenu
        'sa stare na novu cijenu
        Try
            '#####################################
            'KREIRAM NEPOPUNJEN DATATABLE
            'ZAVISNI OD NEKOG POSTOJECEG DATA TABELE
            '#####################################
            Dim TempTable As DataTable
            ' The empty table's column layout comes from mod_datatables_empty_Get_ZPC. Each object
            ' array added below must list its 15 values in that exact column order, with DBNull
            ' for the columns this form leaves empty.
            TempTable = mod_datatables_empty_Get_ZPC()

            Dim i_index As Integer
            Dim d_Ulazna_kolicina As Double
            Dim d_Stara_Mpc As Double
            Dim d_Nova_Mpc As Double
            For i_index = 0 To Current_Obj.ArtikliList_DView.Count - 1
                d_Ulazna_kolicina = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_ar_kolicina"))
                d_Stara_Mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_old_mpc"))
                d_Nova_Mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_calc_mpc"))
                'zaokruzujem
                d_Stara_Mpc = mod_public_ROUND_DOUBLE(d_Stara_Mpc, 2)
                ' Rounding both prices before comparing means old 10.004 and new 10.001 both
                ' become 10.00 and the row is skipped, while 10.00 against 10.50 with quantity 3
                ' is kept. A quantity of zero or below is always skipped.
                d_Nova_Mpc = mod_public_ROUND_DOUBLE(d_Nova_Mpc, 2)
                'filtriram samo one datume za koje treba proracunat
                If d_Stara_Mpc <> d_Nova_Mpc And d_Ulazna_kolicina > 0 Then
                    ' The added row stores the unrounded old and new prices straight from the
                    ' view, not the rounded copies used for the test.
                    TempTable.Rows.Add(New Object() {Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_ar_id_fk"),
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ar_naziv"),
                           System.DBNull.Value,
                           System.DBNull.Value,
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_old_pdv_id_fk"),
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_old_vpc"),
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_old_mpc"),
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_calc_pdv_id_fk"),
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_calc_vpc"),
                           Current_Obj.ArtikliList_DView.Item(i_index).Item("ps_calc_mpc"),
                           System.DBNull.Value,
                           System.DBNull.Value,
                           System.DBNull.Value,
                           System.DBNull.Value,
                           System.DBNull.Value})
                End If
            Next

            Return TempTable
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201235" & vbNewLine & ex.ToString)
            ' Returns Nothing rather than a partly filled table, so callers must test for Nothing.
            Return Nothing
        End Try

    End Function

#End Region

#Region "GUI EVENTS"

    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim No_Of_Items_AtView As Integer = 4
            Dim tempHeigth As Integer = Panel_Buttons_UpDown.Height
            ' Splits the panel height into four equal slots separated by the gap
            ' var_RazmakIzmedjuBotuna. With height 200 and a gap of 4, (200 - 3*4)/4 = 47, giving
            ' tops 0, 51, 102 and 153. "/" yields a Double whose conversion to Integer rounds half
            ' to even, so 47.5 becomes 48 and 46.5 becomes 46.
            Dim tempWith As Integer = (tempHeigth - ((No_Of_Items_AtView - 1) * var_RazmakIzmedjuBotuna)) / No_Of_Items_AtView

            UltraButton_page_up.Height = tempWith
            UltraButton_up.Height = tempWith
            UltraButton_down.Height = tempWith
            UltraButton_page_down.Height = tempWith

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, tempWith + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * tempWith) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * tempWith) + (3 * var_RazmakIzmedjuBotuna))
            ' The last button takes whatever height remains, absorbing rounding. Height 201 with
            ' gap 4 gives slot 47 (from 47.25), page-down top 153 and height 48, so the column
            ' reaches the panel's bottom edge.
            UltraButton_page_down.Height = tempHeigth - UltraButton_page_down.Location.Y
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("85201118" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selects the active row so the highlighted selection follows the active row as it
            ' moves.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8520110020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            '------------------------
            '-- selektiranje prvog reda koji pocinje tim/ili slicnim slovom --
            '------------------------
            If Char.IsLetter(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then
                Exit Sub
            End If
            mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8520110021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Starts from every column hidden and read-only. The calls below then give the listed
            ' columns header text, a number format, width and alignments.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 40, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            ' N3 shows quantities with three decimals; the money and percentage columns below use
            ' N2.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_kolicina", str_GridHeader_KOLICINA_U_JMJ_1 & vbNewLine & str_GridHeader_KOLICINA_U_JMJ_2, "N3", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_cijena_vpc_osn", str_GridHeader_NABAVNA_VPC_OSN_1 & vbNewLine & str_GridHeader_NABAVNA_VPC_OSN_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_rabat", str_GridHeader_RABAT_POSTOTAK_1 & vbNewLine & str_GridHeader_RABAT_POSTOTAK_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_cijena_vpc", str_GridHeader_NABAVNA_VPC_1 & vbNewLine & str_GridHeader_NABAVNA_VPC_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_osnovica", str_GridHeader_OSNOVICA, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_pdv", str_GridHeader_PDV, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_ukupno", str_GridHeader_UKUPNO, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)

            '------------------------
            '-- Kalkulacije nakon unosa
            '------------------------

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_marza", str_GridHeader_MARZA & vbNewLine & str_GridHeader_PERCENT, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 17)
            ' marza_ukupno is not part of the stored item table; it exists only because SetData
            ' added it to the copy before binding.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "marza_ukupno", str_GridHeader_MARZA & vbNewLine & str_GridHeader_UKUPNO, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 18)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_vpc", str_GridHeader_NOVA_VPC_1 & vbNewLine & str_GridHeader_NOVA_VPC_2, "N2", 50, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 19)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_mpc", str_GridHeader_NOVA_MPC_1 & vbNewLine & str_GridHeader_NOVA_MPC_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 20)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_pov_naknada", str_GridHeader_UK_POV_NAK_1 & vbNewLine & str_GridHeader_UK_POV_NAK_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 21)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_vpc", str_GridHeader_ZADUZENJE_VPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_VPC_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 22)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_pdv", str_GridHeader_ZADUZENJE_PDV_1 & vbNewLine & str_GridHeader_ZADUZENJE_PDV_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 23)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_mpc", str_GridHeader_ZADUZENJE_MPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_MPC_2, "N2", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 24)

            var_ListView_Index = 1
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8520110022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '#############################################################################
    '#############################################################################

    Private Sub UltraButton_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                UltraButton_Tisak_A4.Click, UltraButton_Redoslijed.Click, _
                UltraButton_Excel.Click, UltraButton_Cancel.Click
        Try
            '------------------------
            '-- Actual Event --
            '------------------------
            Dim Sender_Button As Infragistics.Win.Misc.UltraButton
            Sender_Button = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Dispatch matches the control's Name string, so renaming a button in the designer
            ' stops its case from matching and the click does nothing.
            Select Case Sender_Button.Name
                Case "UltraButton_Redoslijed"
                    Call StartOption_REDOSLIJED()
                Case "UltraButton_Tisak_A4"
                    Call StartOption_PRINT_A4()
                Case "UltraButton_Excel"
                    Call StartOption_CREATE_EXCEL()
                Case "UltraButton_Cancel"
                    '------------------
                    'MAIN - EXIT & CANCEL
                    '------------------
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8520110027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            UltraButton_page_up.Click, UltraButton_page_down.Click, _
            UltraButton_up.Click, UltraButton_down.Click
        Try

            '------------------------
            '-- Main Click Event --
            '------------------------
            Dim Sender_Button As Infragistics.Win.Misc.UltraButton
            Sender_Button = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name is handed to the navigation helper, so these four names must stay
            ' the ones that helper recognises.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, Sender_Button.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8520110028" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Sub StartOption_REDOSLIJED()
        Try
            Dim FormObj As New frm_Pub_LIST_SELECT_SORTBY

            FormObj.SetData(CreateSortByList)
            ' ShowDialog blocks until the picker closes, after which its DialogResult and selected
            ' row are read.
            FormObj.ShowDialog()
            ' Only an OK result changes the sort. The chosen row's SortIndex becomes SortBy_Index,
            ' then the view is re-sorted before the caption refresh, so the caption picks up the
            ' new description.
            If FormObj.DialogResult = Windows.Forms.DialogResult.OK Then
                Current_Obj.SortBy_Index = CInt(FormObj.sel_SortByRow.Cells("SortIndex").Value)
                Call Apply_GridListSort()
                Call Redisplay_GridHeader()
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("8521110029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT_A4()
        Try
            Dim FormObj As New frm_Pub_PRINT_A4
            ' The print form receives Current_Obj itself, carrying its current sort and the
            ' marza_ukupno column SetData added, together with the print index for this custom
            ' layout.
            FormObj.StartPrint(Current_Obj, Enum_PrintIndex.PRINT_CUSTOM_SKLADISTE_PRIMKA_CALVATEC)
            FormObj.ShowDialog()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("34440067002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_EXCEL()
        Try
            ' The sheet title joins premises and device from the fiscal config, the report title
            ' and the document number. For example, premises PP1, device 2, title Primka and
            ' number 15 give "PP1_2 Primka 15".
            Dim NazivExcelLista As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PRIMKA & " " & Current_Obj.Broj
            ' The suggested file name lowercases the title, uppercases its first letter, passes it
            ' through the Croatian-letter helper, turns spaces into underscores and adds .xls, so
            ' the example becomes "Pp1_2_primka_15.xls".
            Dim DefaultFileName As String = NazivExcelLista.ToLower
            DefaultFileName = mod_public_Get_String_UppercaseFirstLetter(DefaultFileName)
            DefaultFileName = mod_text_format_CORRECT_CROATIAN_LETTERS(DefaultFileName)
            DefaultFileName = DefaultFileName.Replace(" ", "_")
            DefaultFileName = DefaultFileName & ".xls"

            Dim DefaultPath As String = ""
            Dim DefaultExtension As String = "xls"
            ' Only the name offered in the save dialog goes through the file-name check; the
            ' unchecked DefaultFileName is still passed to the export as its last argument.
            Dim DefaultSaveFileName As String = mod_public_Check_And_CorrectFileName(DefaultFileName)

            Dim SaveDialog As New System.Windows.Forms.SaveFileDialog
            SaveDialog.DefaultExt = "." & DefaultExtension
            SaveDialog.Filter = DefaultExtension & " Files|" & "*." & DefaultExtension
            SaveDialog.FileName = DefaultSaveFileName
            If mod_custom_CALVATEC_DEFAULT_FOLDER <> "" Then SaveDialog.InitialDirectory = mod_custom_CALVATEC_DEFAULT_FOLDER

            ' Cancelling the save dialog ends the export before anything is written.
            If SaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                DefaultPath = SaveDialog.FileName
            Else
                Exit Sub
            End If

            ' The grid control itself is exported, not Current_Obj's table, to the path the user
            ' picked, with a fixed sheet name.
            ExcelExporterObj.mod_excel_SAVE(UltraGrid_Main, _
                                         DefaultPath, _
                                         "BLUE POS SHEET", _
                                         DefaultFileName)

            '------------------------
            '-- OPEN FILE --
            '------------------------
            If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS = True Then
                Dim FormObj As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & DefaultPath & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
                FormObj.ShowDialog()
                If FormObj.DialogResult = Windows.Forms.DialogResult.OK Then
                    Try
                        System.Diagnostics.Process.Start(DefaultPath)
                    Catch ex As Exception
                        Dim FormObj2 As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
                        FormObj2.ShowDialog()
                    End Try
                End If
            Else
                Dim FormObj As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & DefaultPath & ".", Enum_MessageBox.MSG_INFO)
                FormObj.ShowDialog()
            End If
        Catch ex As Exception
            ' Any other error is both shown to the user and logged, unlike most handlers in this
            ' class, which only log.
            Dim FormObj2 As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FormObj2.ShowDialog()
            Call mod_log_ErrorFileWrite("34440067004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
