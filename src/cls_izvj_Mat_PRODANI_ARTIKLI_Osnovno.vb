''' <summary>
''' Holds the inputs and precomputed grand totals for a sold-articles report: an article table with
''' its default view, a tax recapitulation table, and either one date or a start/end range. Both
''' constructors keep the passed tables, reset the sort state and zero the totals. They then sum the
''' recap columns POV_NAK, OSNOVICA, PDV and TOTAL, and the article column Kolicina, into the public
''' total fields. The class computes these totals once, at construction, and never recomputes them
''' itself.
''' </summary>
Public Class cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno
    ''' <summary>
    ''' Neither constructor assigns this, so it keeps the enum's default value unless a caller sets
    ''' it.
    ''' </summary>
    Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type
    Public SelDate As Date
    ''' <summary>
    ''' Only the range constructor sets these; the single-date constructor sets only SelDate.
    ''' Whichever pair is not set stays at the Date default.
    ''' </summary>
    Public SelDate_Start, SelDate_End As Date

    Public ArticlesDataTable_FULL As New DataTable
    ''' <summary>
    ''' This is the table's own DefaultView, not a copy, so a sort or filter set here is shared with
    ''' anything else using that default view.
    ''' </summary>
    Public ArticlesDView_FULL As New DataView

    Public RekapitulacijaPoreza_DTable_FULL As New DataTable

    ''' <summary>
    ''' KOLICINA comes from the article rows; the other four totals come from the recap rows. No
    ''' rounding is applied, so they are raw Double sums.
    ''' </summary>
    Public v__T_O_T_A_L__KOLICINA As Double = 0.0
    Public v__T_O_T_A_L__POV_NAK As Double = 0.0
    Public v__T_O_T_A_L__OSNOVICA As Double = 0.0
    Public v__T_O_T_A_L__PDV As Double = 0.0
    Public v__T_O_T_A_L As Double = 0.0

    Public SortBy_Index As Integer '0 - Nema...
    Public SortBy_Description As String

    ''' <summary>
    ''' Single-day constructor. It leaves SelDate_Start and SelDate_End unset.
    ''' </summary>
    Public Sub New(ByVal InitDTable As DataTable, ByVal RekapitulacijaDTable As DataTable, ByVal InDate As Date)
        SelDate = InDate

        ArticlesDataTable_FULL = InitDTable
        ArticlesDView_FULL = ArticlesDataTable_FULL.DefaultView

        RekapitulacijaPoreza_DTable_FULL = RekapitulacijaDTable

        SortBy_Index = 0
        SortBy_Description = ""

        v__T_O_T_A_L__KOLICINA = 0.0
        v__T_O_T_A_L__POV_NAK = 0.0
        v__T_O_T_A_L__OSNOVICA = 0.0
        v__T_O_T_A_L__PDV = 0.0
        v__T_O_T_A_L = 0.0

        Dim a As Integer

        ' Every recap row is summed, for example two rows with TOTAL 100.00 and 25.50 give
        ' v__T_O_T_A_L = 125.5. Each cell passes through the shared conversion helper, so empty
        ' cells count as whatever that helper returns.
        For a = 0 To RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("POV_NAK"))
            v__T_O_T_A_L__OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("OSNOVICA"))
            v__T_O_T_A_L__PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("PDV"))
            v__T_O_T_A_L += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("TOTAL"))
        Next
        ' This loop reads the table's rows rather than ArticlesDView_FULL, so any filter on the
        ' view does not change the quantity total.
        For a = 0 To ArticlesDataTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(ArticlesDataTable_FULL.Rows(a).Item("Kolicina"))
        Next
    End Sub
    ''' <summary>
    ''' Date-range constructor. Its totals logic is identical to the single-day one, but it leaves
    ''' SelDate unset.
    ''' </summary>
    Public Sub New(ByVal InitDTable As DataTable, ByVal RekapitulacijaDTable As DataTable, ByVal InDateStart As Date, ByVal InDateEnd As Date)
        SelDate_Start = InDateStart
        SelDate_End = InDateEnd

        ArticlesDataTable_FULL = InitDTable
        ArticlesDView_FULL = ArticlesDataTable_FULL.DefaultView

        RekapitulacijaPoreza_DTable_FULL = RekapitulacijaDTable

        SortBy_Index = 0
        SortBy_Description = ""

        v__T_O_T_A_L__KOLICINA = 0.0
        v__T_O_T_A_L__POV_NAK = 0.0
        v__T_O_T_A_L__OSNOVICA = 0.0
        v__T_O_T_A_L__PDV = 0.0
        v__T_O_T_A_L = 0.0

        Dim a As Integer

        For a = 0 To RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__POV_NAK += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("POV_NAK"))
            v__T_O_T_A_L__OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("OSNOVICA"))
            v__T_O_T_A_L__PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("PDV"))
            v__T_O_T_A_L += mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(a).Item("TOTAL"))
        Next
        For a = 0 To ArticlesDataTable_FULL.Rows.Count - 1 Step 1
            v__T_O_T_A_L__KOLICINA += mod_convert_data_DB_To_APP_Get_DOUBLE(ArticlesDataTable_FULL.Rows(a).Item("Kolicina"))
        Next
    End Sub
End Class
