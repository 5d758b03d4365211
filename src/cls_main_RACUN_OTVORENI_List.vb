''' <summary>
''' Keeps the bills that are still open as an in-memory list of cls_main_RACUN objects, each keyed
''' by a timestamp string in tmp_var. Insert_OTVORENI_RACUN stamps the time and key, Get and Delete
''' find a bill by that key, and Get_OtvoreniRacuni_DTable copies the list into a five-column
''' DataTable for display. The list belongs to this instance only.
''' </summary>
Public Class cls_main_RACUN_OTVORENI_List

    Dim Otvoreni_Racuni_List As List(Of cls_main_RACUN)

    Sub New()
        Otvoreni_Racuni_List = New List(Of cls_main_RACUN)
    End Sub

    Public Function Get_OtvoreniRacuni_DTable() As DataTable

        Dim newTbl As New DataTable
        newTbl.Columns.Add("tmp_var", Type.GetType("System.String"))
        ' Column order must match the argument order of Rows.Add below, because values are placed
        ' by position.
        newTbl.Columns.Add("Nadnevak_Vrijeme", Type.GetType("System.DateTime"))
        newTbl.Columns.Add("Djelatnik_ID", Type.GetType("System.Int32"))
        newTbl.Columns.Add("Djelatnik_Name", Type.GetType("System.String"))
        newTbl.Columns.Add("Total_Ukupno", Type.GetType("System.Double"))

        For Each _obj As cls_main_RACUN In Otvoreni_Racuni_List
            newTbl.Rows.Add(_obj.tmp_var, _
                            _obj.Nadnevak_Vrijeme, _
                            _obj.Djelatnik_ID, _
                            _obj.Djelatnik_Name, _
                            _obj.Total_Ukupno)

        Next

        Return newTbl

    End Function

    Public Sub Insert_OTVORENI_RACUN(ByVal inObj As cls_main_RACUN)

        inObj.Nadnevak_Vrijeme = Now
        ' The key is the current time to the millisecond as 17 digits; two inserts in the same
        ' millisecond get the same key.
        inObj.tmp_var = Now.ToString("yyyyMMddHHmmssfff")

        Otvoreni_Racuni_List.Add(inObj)

    End Sub

    Public Function Get_OTVORENI_RACUN(ByVal in_TMP As String) As cls_main_RACUN

        Get_OTVORENI_RACUN = Nothing
        ' The loop does not stop on a match, so with duplicate keys the last match wins, and
        ' Nothing is returned when none match.
        For Each _obj As cls_main_RACUN In Otvoreni_Racuni_List

            If _obj.tmp_var = in_TMP Then
                Get_OTVORENI_RACUN = _obj
            End If

        Next

    End Function

    Public Sub Delete_OTVORENI_RACUN(ByVal in_TMP As String)

        For Each _obj As cls_main_RACUN In Otvoreni_Racuni_List
            If _obj.tmp_var = in_TMP Then
                ' Exit For is required: changing the list inside For Each makes the next iteration
                ' throw, and only the first match is removed.
                Otvoreni_Racuni_List.Remove(_obj)
                Exit For
            End If
        Next

    End Sub

End Class
