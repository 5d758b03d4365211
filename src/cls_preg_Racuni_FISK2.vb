''' <summary>
''' Upit i rezultat liste E-racuna (fiskalizacija 2): razdoblje, status (0 svi racuni razdoblja,
''' 2 racuni na cekanju, 3 transakcijski racuni za tvrtke) i vrsta liste. DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2
''' puni tablicu u isti objekt i poziva Recalculate_TOTALS.
''' </summary>
Public Class cls_preg_Racuni_FISK2

    Public Query_Day_START As Date
    Public Query_Day_END As Date
    Public Query_STATUS As Integer = 0
    Public var_Enum_ERacun_List As Enum_ERACUN_LIST = Enum_ERACUN_LIST.SVI_RACUNI_U_PERIODU

    Public ListaRacuna_DTable As DataTable 'Imat ce "racuni_list"
    Public ListaRacuna_DView As DataView
    Public TOT_Total As Double = 0.0
    Public SortBy_Index As Integer
    Public SortBy_Description As String

    ''' <summary>
    ''' Zbraja rz_iznos svih redova tablice (ne pogleda), pa filter pogleda ne mijenja ukupno.
    ''' </summary>
    Public Sub Recalculate_TOTALS()
        TOT_Total = 0.0
        If ListaRacuna_DTable Is Nothing Then Exit Sub
        For Each tmp_DataRow As DataRow In ListaRacuna_DTable.Rows
            TOT_Total += mod_convert_data_DB_To_APP_Get_DOUBLE(tmp_DataRow("rz_iznos"))
        Next
    End Sub

End Class
