''' <summary>
''' Rezultat analize skladišta (bw_main_DoWork_ANALIZA_SKLADISTA): jedan redak po nađenom problemu
''' - neaktivan artikal ili usluga u skladišnim dokumentima, te primke, izdatnice, inventure i ZPC
''' dokumenti koji nisu u poslovnoj godini baze.
''' </summary>
Public Class cls_sklad_SERVIS_Analiza_Skladista

    Public ResultList_Dtable As DataTable
    Public ResultList_DView As DataView

    Public Sub New()
        ' ID dokumenta ili artikla, vrsta objekta (ARTIKAL, PRIMKA, IZDATNICA, INVENTURA, ZPC), naziv, opis problema i napomena
        ResultList_Dtable = New DataTable
        ResultList_Dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        ResultList_Dtable.Columns.Add("Objekt", Type.GetType("System.String"))
        ResultList_Dtable.Columns.Add("Name", Type.GetType("System.String"))
        ResultList_Dtable.Columns.Add("Description", Type.GetType("System.String"))
        ResultList_Dtable.Columns.Add("Note", Type.GetType("System.String"))

        ResultList_DView = ResultList_Dtable.DefaultView
    End Sub

End Class
