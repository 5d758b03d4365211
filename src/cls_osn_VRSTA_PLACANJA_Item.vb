''' <summary>
''' Plain record with only public fields and no logic: ID, Naziv, a Double Provizija, Kategorija_ID
''' with long and short names, SortIndex, Index and Is_Active.
''' </summary>
Public Class cls_osn_VRSTA_PLACANJA_Item

  Public ID As Integer
  Public Naziv As String
  Public Provizija As Double
  Public Kategorija_ID As Integer
  Public SysKat_Naziv_Long As String
  Public SysKat_Naziv_Short As String

  ' SortIndex ----------------------------------------
  Public SortIndex As Integer
  Public Index As Integer

  ' Active -------------------------------------------
  Public Is_Active As Boolean

End Class
