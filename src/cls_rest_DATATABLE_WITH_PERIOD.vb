''' <summary>
''' Couples a DataTable with a start date and an end date.
''' </summary>
Public Class cls_rest_DATATABLE_WITH_PERIOD
    Public DateStart As Date
    Public DateEnd As Date
    Public DTable As DataTable
End Class
