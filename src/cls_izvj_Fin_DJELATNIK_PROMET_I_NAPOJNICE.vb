''' <summary>
''' Same shape as the class above with differently named tables: public fields only, holding the
''' selections, a date range, an employee, two DataTables and a total.
''' </summary>
Public Class cls_izvj_Fin_DJELATNIK_PROMET_I_NAPOJNICE
  '---------------------------------------------------------------------
  Public enum_PeriodType As Enum_Period_Type
  Public CurGrafDisplayType As Enum_ChartType
  Public SelectedDay As Date
  Public SelectedDay_Start As Date
  Public SelectedDay_End As Date
  Public DJELATNIK_ID As Integer
  Public DJELATNIK_NAME As String
  '---------------------------------------------------------------------
  Public PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_OSNOVNO_DTable As DataTable
  Public PROMET_I_NAPOJNICE_PO_VRSTAMA_PLACANJA_SYS_DTable As DataTable

  ''' <summary>
  ''' Defaults to zero, and this class never computes it from either table.
  ''' </summary>
  Public tot_TOTAL As Double
  '--------------------------------------------------------------------

End Class
