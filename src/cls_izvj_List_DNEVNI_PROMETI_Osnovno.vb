''' <summary>
''' Holds a daily list with its date range, a totals object and a view. ListaPrometa starts as an
''' empty table with the eight columns the list uses.
''' </summary>
Public Class cls_izvj_List_DNEVNI_PROMETI_Osnovno

    '############ REPORT VARIABLE #############
    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date

    Public Tot_DnevniPromet_Fin_OSNOVNO_Obj As cls_izvj_Fin_OSNOVNO

    ''' <summary>
    ''' Field initializers run with the constructor, so each instance gets its own fresh empty
    ''' table.
    ''' </summary>
    Public ListaPrometa As DataTable = mod_datatables_empty_Get_KNJIGA_DNEVNIH_PROMETA()
    Public ListaPrometaDView As DataView


    ''' <summary>
    ''' Returns a new empty table on every call, and rows added to it must follow this column order.
    ''' </summary>
    Public Function mod_datatables_empty_Get_KNJIGA_DNEVNIH_PROMETA() As DataTable

        Dim myTable As DataTable
        myTable = New DataTable
        myTable.Columns.Add("rz_dan", System.Type.GetType("System.DateTime"))
        myTable.Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))
        myTable.Columns.Add("POV_NAK", System.Type.GetType("System.Double"))
        myTable.Columns.Add("PDV", System.Type.GetType("System.Double"))
        myTable.Columns.Add("TOTAL", System.Type.GetType("System.Double"))
        myTable.Columns.Add("BR_RACUNA", System.Type.GetType("System.Int32"))
        myTable.Columns.Add("PocetniRacunFull", System.Type.GetType("System.String"))
        myTable.Columns.Add("ZavrsniRacunFull", System.Type.GetType("System.String"))

        Return myTable

    End Function


    Public Sub New()

    End Sub


End Class
