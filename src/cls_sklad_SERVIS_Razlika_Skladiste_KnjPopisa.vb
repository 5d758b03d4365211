''' <summary>
''' Usporedba stanja skladišta po MPC i salda knjige popisa, dan po dan od SelectedDay_Start do
''' SelectedDay_End. Retke puni frm_Pub_WAIT_BW_PROGRESS_SUB (RAZLIKA_SKLADISTE_KNJIGA_POPISA).
''' </summary>
Public Class cls_sklad_SERVIS_Razlika_Skladiste_KnjPopisa

    Public SelectedDay_Start As Date
    Public SelectedDay_End As Date

    Public ResultList_Dtable As DataTable
    Public ResultList_DView As DataView

    Public Sub New()
        ResultList_Dtable = New DataTable
        ResultList_Dtable.Columns.Add("Nadnevak", Type.GetType("System.DateTime"))
        ResultList_Dtable.Columns.Add("Saldo_Skladiste", Type.GetType("System.Double"))
        ResultList_Dtable.Columns.Add("Saldo_KnjigaPopisa", Type.GetType("System.Double"))
        ResultList_Dtable.Columns.Add("Saldo_Razlika", Type.GetType("System.Double"))
        ResultList_Dtable.Columns.Add("Saldo_Opis", Type.GetType("System.String"))

        ResultList_DView = ResultList_Dtable.DefaultView
    End Sub

End Class
