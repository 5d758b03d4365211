''' <summary>
''' Plain holder with only public fields and no logic: the period and chart selections, a day with
''' start and end bounds, an employee id and name, two DataTables and a total.
''' </summary>
Public Class cls_izvj_Fin_DJELATNIK_NAPOJNICE
  '---------------------------------------------------------------------
  Public enum_PeriodType As Enum_Period_Type
  Public CurGrafDisplayType As Enum_ChartType
  Public SelectedDay As Date
  Public SelectedDay_Start As Date
  Public SelectedDay_End As Date
  Public DJELATNIK_ID As Integer
  Public DJELATNIK_NAME As String
  '---------------------------------------------------------------------
  Public NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable As DataTable
  Public NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable As DataTable


  ''' <summary>
  ''' Starts at zero, and nothing in this class sets it or sums the tables into it.
  ''' </summary>
  Public tot_TOTAL As Double

  '--------------------------------------------------------------------

End Class
