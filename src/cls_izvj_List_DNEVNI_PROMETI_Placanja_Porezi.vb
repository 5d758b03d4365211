''' <summary>
''' Collects report rows into two DataTables whose columns the constructor fixes: one row per day
''' with its totals, keyed by KeyIndex, and detail rows that repeat the day fields and add a payment
''' name and a tax breakdown. Callers fill them through the AddRow methods and then call
''' Init_Result_Dset. That method copies the detail table sorted by payment name and tax name, and
''' joins the copy to the day table through the KeyVeza relation on KeyIndex. Rows added after that
''' call do not reach the sorted copy, and the payment-only table and the object list never enter
''' the DataSet.
''' </summary>
Public Class cls_izvj_List_DNEVNI_PROMETI_Placanja_Porezi

    Public Selected_Day_Start As DateTime
    Public Selected_Day_End As DateTime

    Public Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj As cls_izvj_Fin_VRSTE_PLACANJA_POREZI

    Public ListaPrometaDTable As DataTable
    Public ListaPrometaDView As DataView

    'vraca reultate 
    Public DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet As DataSet

    ''' <summary>
    ''' These tables are created with the instance and get their columns in the constructor, so the
    ''' AddRow methods use them without a null check. The value arrays those methods pass must
    ''' follow the column order set there.
    ''' </summary>
    Public resDTable_DNEVNI_PROMETI As New DataTable
    Public resDTable_PLACANJA As New DataTable
    Public resDTable_PLACANJA_POREZI As New DataTable

    ''' <summary>
    ''' Only AddObject_ResultList writes to this list, and nothing else in this class reads it.
    ''' </summary>
    Public DnevniPrometPoDanima_Po_Placanjima_Porezima_Object_List As New List(Of cls_izvj_Fin_VRSTE_PLACANJA_POREZI)


    Public Sub New()

        resDTable_DNEVNI_PROMETI.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        resDTable_DNEVNI_PROMETI.Columns.Add("rz_dan", Type.GetType("System.DateTime"))
        resDTable_DNEVNI_PROMETI.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        resDTable_DNEVNI_PROMETI.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        resDTable_DNEVNI_PROMETI.Columns.Add("PDV", Type.GetType("System.Double"))
        resDTable_DNEVNI_PROMETI.Columns.Add("TOTAL", Type.GetType("System.Double"))
        resDTable_DNEVNI_PROMETI.Columns.Add("BR_RACUNA", Type.GetType("System.String"))
        resDTable_DNEVNI_PROMETI.Columns.Add("PocetniRacunFull", Type.GetType("System.String"))
        resDTable_DNEVNI_PROMETI.Columns.Add("ZavrsniRacunFull", Type.GetType("System.String"))

        resDTable_PLACANJA.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        resDTable_PLACANJA.Columns.Add("PLACANJE_NAME", Type.GetType("System.String"))
        resDTable_PLACANJA.Columns.Add("PLACANJE_TOTAL", Type.GetType("System.Double"))

        resDTable_PLACANJA_POREZI.Columns.Add("KeyIndex", Type.GetType("System.Int32"))
        ' StartIndex is filled from the FirstFlag argument of AddRow_PoPlacanjima_DataTable_MAIN.
        ' The day columns repeat here, so a detail row holds its day's figures even without
        ' following the relation.
        resDTable_PLACANJA_POREZI.Columns.Add("StartIndex", Type.GetType("System.Boolean"))
        resDTable_PLACANJA_POREZI.Columns.Add("rz_dan", Type.GetType("System.DateTime"))
        resDTable_PLACANJA_POREZI.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("POV_NAK", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("PDV", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("TOTAL", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("BR_RACUNA", Type.GetType("System.String"))
        resDTable_PLACANJA_POREZI.Columns.Add("PocetniRacunFull", Type.GetType("System.String"))
        resDTable_PLACANJA_POREZI.Columns.Add("ZavrsniRacunFull", Type.GetType("System.String"))
        resDTable_PLACANJA_POREZI.Columns.Add("PLACANJE_NAME", Type.GetType("System.String"))
        resDTable_PLACANJA_POREZI.Columns.Add("PLACANJE_TOTAL", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("Porez_ID", Type.GetType("System.Int32"))
        resDTable_PLACANJA_POREZI.Columns.Add("Porez_Postotak", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("Porez_Name", Type.GetType("System.String"))
        resDTable_PLACANJA_POREZI.Columns.Add("Porez_Osnovica", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("Porez_Porez", Type.GetType("System.Double"))
        resDTable_PLACANJA_POREZI.Columns.Add("Porez_Ukupno", Type.GetType("System.Double"))


    End Sub

    ''' <summary>
    ''' Appends the object as passed, and duplicates are kept.
    ''' </summary>
    Public Sub AddObject_ResultList(inObj As cls_izvj_Fin_VRSTE_PLACANJA_POREZI)

        Me.DnevniPrometPoDanima_Po_Placanjima_Porezima_Object_List.Add(inObj)

    End Sub

    ''' <summary>
    ''' Run this once per instance, after all AddRow calls for the day and detail tables, because it
    ''' builds the DataSet from the rows present at that moment.
    ''' </summary>
    Public Sub Init_Result_Dset()

        'za placanja_porezi napraviti poseban order
        Dim SrtedDTable_PLACANJA_POREZI As DataTable

        'sort
        Dim TMP_DView As DataView
        ' Setting Sort on DefaultView leaves the source table's default view sorted this way too.
        ' ToTable then returns a new table in that order, a snapshot that later Rows.Add calls on
        ' resDTable_PLACANJA_POREZI do not change. Example: payment and tax pairs B/Y, A/Z, A/X
        ' come out as A/X, A/Z, B/Y.
        TMP_DView = Me.resDTable_PLACANJA_POREZI.DefaultView
        TMP_DView.Sort = "PLACANJE_NAME, Porez_Name"
        SrtedDTable_PLACANJA_POREZI = TMP_DView.ToTable()

        Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet = New DataSet

        ' The day table itself goes into the DataSet, not a copy. A DataTable can belong to only
        ' one DataSet, so a second call of this method throws ArgumentException here.
        Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Tables.Add(Me.resDTable_DNEVNI_PROMETI)
        Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Tables.Add(SrtedDTable_PLACANJA_POREZI)

        Dim TMP_PKcol(0) As DataColumn
        TMP_PKcol(0) = Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Tables(0).Columns("KeyIndex")
        ' Setting the primary key checks the existing rows, so a duplicate or null KeyIndex in the
        ' day table makes this line throw.
        Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Tables(0).PrimaryKey = TMP_PKcol

        ' By default the relation also creates a foreign key constraint on the detail copy, so
        ' adding it fails if any detail row has a KeyIndex that no day row has. A day row reaches
        ' its detail rows through GetChildRows with the name KeyVeza.
        Dim relFirst As New DataRelation("KeyVeza", Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Tables(0).Columns("KeyIndex"), Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Tables(1).Columns("KeyIndex"))
        Me.DnevniPrometPoDanima_Po_PlacanjimaPorezi_DSet.Relations.Add(relFirst)

    End Sub

    ''' <summary>
    ''' Adds one detail row for a payment and tax pair within a day. InIndex must equal the KeyIndex
    ''' of a row added by AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI, or Init_Result_Dset fails when
    ''' it adds the relation.
    ''' </summary>
    Public Sub AddRow_PoPlacanjima_DataTable_MAIN( _
                                                        ByVal InIndex As Integer, _
                                                        ByVal in_rz_dan As DateTime, _
                                                        ByVal in_OSNOVICA As Double, _
                                                        ByVal in_POV_NAK As Double, _
                                                        ByVal in_PDV As Double, _
                                                        ByVal in_TOTAL As Double, _
                                                        ByVal in_BR_RACUNA As Integer, _
                                                        ByVal in_PocetniRacunFull As String, _
                                                        ByVal in_ZavrsniRacunFull As String, _
                                                        ByVal FirstFlag As Boolean, _
                                                        ByVal inPlacanjeName As String, _
                                                        ByVal inPlacanjeTotal As Double, _
                                                        ByVal inPorez_ID As Integer, _
                                                        ByVal inPorez_Postotak As Double, _
                                                        ByVal inPorez_Name As String, _
                                                        ByVal inPorez_Osnovica As Double, _
                                                        ByVal inPorez_Porez As Double, _
                                                        ByVal inPorez_Ukupno As Double _
                                                    )

        ' Values are matched to columns by position, so the array order must follow the
        ' constructor. The integer bill count goes through the mod_CONVERT_DATA helper into the
        ' String column BR_RACUNA, and the DataTable converts whatever the helper returns to the
        ' column type on entry. A value it cannot convert makes Rows.Add throw, and the payment
        ' and tax values are stored as passed.
        Me.resDTable_PLACANJA_POREZI.Rows.Add(New Object() {InIndex, _
                                                            FirstFlag, _
                                                           mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_rz_dan), _
                                                            in_OSNOVICA, _
                                                            in_POV_NAK, _
                                                            in_PDV, _
                                                            in_TOTAL, _
                                                           mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_BR_RACUNA), _
                                                           mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_PocetniRacunFull), _
                                                           mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_ZavrsniRacunFull), _
                                                            inPlacanjeName, _
                                                            inPlacanjeTotal, _
                                                            inPorez_ID, _
                                                            inPorez_Postotak, _
                                                            inPorez_Name, _
                                                            inPorez_Osnovica, _
                                                            inPorez_Porez, _
                                                            inPorez_Ukupno _
                                                          })

    End Sub


    ''' <summary>
    ''' Adds one day row. InIndex comes last among the arguments but fills the first column,
    ''' KeyIndex, which Init_Result_Dset makes the primary key, so it must differ on every call.
    ''' </summary>
    Public Sub AddRow_PoPlacanjima_DataSet_DNEVNI_PROMETI( _
                                                             ByVal in_rz_dan As DateTime, _
                                                             ByVal in_OSNOVICA As Double, _
                                                             ByVal in_POV_NAK As Double, _
                                                             ByVal in_PDV As Double, _
                                                             ByVal in_TOTAL As Double, _
                                                             ByVal in_BR_RACUNA As Integer, _
                                                             ByVal in_PocetniRacunFull As String, _
                                                             ByVal in_ZavrsniRacunFull As String, _
                                                             ByVal InIndex As Integer _
                                                            )

        Me.resDTable_DNEVNI_PROMETI.Rows.Add(New Object() {InIndex, _
                                                          mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(in_rz_dan), _
                                                           in_OSNOVICA, _
                                                           in_POV_NAK, _
                                                           in_PDV, _
                                                           in_TOTAL, _
                                                          mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(in_BR_RACUNA), _
                                                          mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_PocetniRacunFull), _
                                                          mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_TEXT(in_ZavrsniRacunFull) _
                                                       })

    End Sub

    ''' <summary>
    ''' Fills resDTable_PLACANJA, which Init_Result_Dset does not add to the DataSet, so these rows
    ''' are reachable only through that field.
    ''' </summary>
    Public Sub AddRow_PoPlacanjima_DataSet_PLACANJA(ByVal inPlacanjeName As String, ByVal inPlacanjeTotal As Double, ByVal InIndex As Integer)

        Me.resDTable_PLACANJA.Rows.Add(New Object() {InIndex, _
                                                   inPlacanjeName, _
                                                   inPlacanjeTotal _
                                                       })

    End Sub

End Class
