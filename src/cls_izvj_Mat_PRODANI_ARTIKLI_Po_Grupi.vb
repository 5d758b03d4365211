''' <summary>
''' Report data for one article group, built for a single day or a date range; only the matching
''' date fields are set, the others keep the Date default.
''' </summary>
Public Class cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi

  ''' <summary>
  ''' Neither constructor assigns this, so it keeps its enum default unless a caller sets it after
  ''' construction.
  ''' </summary>
  Public enum_PeriodType As mod_CONSTANTS.Enum_Period_Type
  Public SelDate As Date
  Public SelDate_Start As Date
  Public SelDate_End As Date
  Public GrupaArtikala_ID As Integer
  Public GrupaArtikala_Naziv As String
  ''' <summary>
  ''' Each constructor replaces these New instances with the caller's tables, so this object and the
  ''' caller share the same DataTable objects rather than copies.
  ''' </summary>
  Public ArticlesDataTable_FULL As New DataTable
  Public ArticlesDView_FULL As New DataView
  Public RekapitulacijaPoreza_DTable_FULL As New DataTable
  ''' <summary>
  ''' The quantity total comes from the articles table; the other four totals come only from the tax
  ''' recapitulation table.
  ''' </summary>
  Public v__T_O_T_A_L__KOLICINA As Double = 0
  Public v__T_O_T_A_L__POV_NAK As Double = 0
  Public v__T_O_T_A_L__OSNOVICA As Double = 0
  Public v__T_O_T_A_L__PDV As Double = 0
  Public v__T_O_T_A_L As Double = 0

  ' SortBy ----------------------------------------
  Public SortBy_Index As Integer
  ''' <summary>
  ''' Both constructors start with index 0 and an empty description; nothing in this class applies a
  ''' sort to ArticlesDView_FULL from these values.
  ''' </summary>
  Public SortBy_Description As String

  ''' <summary>
  ''' Single-day constructor: it stores the passed tables and group, then computes every total once
  ''' from the rows present at this moment, so rows added to or changed in either table later are
  ''' not reflected in the totals.
  ''' </summary>
  Sub New(ByVal InitDTable As DataTable, _
          ByVal RekapitulacijaDTable As DataTable, _
          ByVal InDate As Date, _
          ByVal GrupaID As Integer, _
          ByVal GrupaName As String)

    SelDate = InDate
    GrupaArtikala_ID = GrupaID
    GrupaArtikala_Naziv = GrupaName

    ArticlesDataTable_FULL = InitDTable
    ' DefaultView is the table's one shared view, so a sort or filter set through it applies
    ' wherever that table's DefaultView is used.
    ArticlesDView_FULL = ArticlesDataTable_FULL.DefaultView
    RekapitulacijaPoreza_DTable_FULL = RekapitulacijaDTable

    ' SortBy ----------------------------------------
    SortBy_Index = 0
    SortBy_Description = ""

    ' With empty tables the loops below never run, so every total stays 0.
    v__T_O_T_A_L__KOLICINA = 0
    v__T_O_T_A_L__POV_NAK = 0
    v__T_O_T_A_L__OSNOVICA = 0
    v__T_O_T_A_L__PDV = 0
    v__T_O_T_A_L = 0

    ' ------------------------------------------------------------------------------
    For i As Integer = 0 To RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1
      ' Each column is summed over all recap rows, so two rows with TOTAL 100 and 50 give
      ' v__T_O_T_A_L = 150; the four columns must exist or the row indexer throws.
      v__T_O_T_A_L__POV_NAK += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("POV_NAK"))
      v__T_O_T_A_L__OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("OSNOVICA"))
      v__T_O_T_A_L__PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("PDV"))
      v__T_O_T_A_L += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("TOTAL"))
    Next i
    ' ------------------------------------------------------------------------------
    For i As Integer = 0 To ArticlesDataTable_FULL.Rows.Count - 1
      ' Kolicina is summed across all article rows, so rows with quantities 2 and 3.5 give 5.5.
      v__T_O_T_A_L__KOLICINA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArticlesDataTable_FULL.Rows(i)("Kolicina"))
    Next i

  End Sub

  ''' <summary>
  ''' Range variant; SelDate is never set here, so readers must use SelDate_Start and SelDate_End.
  ''' </summary>
  Sub New(ByVal InitDTable As DataTable, _
          ByVal RekapitulacijaDTable As DataTable, _
          ByVal InDateStart As Date, _
          ByVal InDateEnd As Date, _
          ByVal GrupaID As Integer, _
          ByVal GrupaName As String)

    ' The range is stored exactly as passed; nothing here checks that the start date is before the
    ' end date.
    SelDate_Start = InDateStart
    SelDate_End = InDateEnd
    GrupaArtikala_ID = GrupaID

    GrupaArtikala_Naziv = GrupaName

    ArticlesDataTable_FULL = InitDTable
    ArticlesDView_FULL = ArticlesDataTable_FULL.DefaultView
    RekapitulacijaPoreza_DTable_FULL = RekapitulacijaDTable

    ' SortBy ----------------------------------------
    SortBy_Index = 0
    SortBy_Description = ""

    v__T_O_T_A_L__KOLICINA = 0
    v__T_O_T_A_L__POV_NAK = 0
    v__T_O_T_A_L__OSNOVICA = 0
    v__T_O_T_A_L__PDV = 0
    v__T_O_T_A_L = 0

    ' ------------------------------------------------------------------------------
    For i As Integer = 0 To RekapitulacijaPoreza_DTable_FULL.Rows.Count - 1
      ' Same totalling as the single-day constructor, so any change to one loop must also be made
      ' here.
      v__T_O_T_A_L__POV_NAK += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("POV_NAK"))
      v__T_O_T_A_L__OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("OSNOVICA"))
      v__T_O_T_A_L__PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("PDV"))
      v__T_O_T_A_L += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(RekapitulacijaPoreza_DTable_FULL.Rows(i)("TOTAL"))
    Next i
    ' ------------------------------------------------------------------------------
    For i As Integer = 0 To ArticlesDataTable_FULL.Rows.Count - 1
      ' Same quantity sum as the single-day constructor, taken over the rows present at
      ' construction.
      v__T_O_T_A_L__KOLICINA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ArticlesDataTable_FULL.Rows(i)("Kolicina"))
    Next i

  End Sub

End Class
