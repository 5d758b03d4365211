''' <summary>
''' Svi zadaci iz mape tasks\. Fill_DTable puni tablicu za prikaz u listi zadataka.
''' </summary>
Public Class cls_ser_TASK_List
    Public List_Tasks As New List(Of cls_ser_TASK_Item)

    Public Tasks_DTable As DataTable
    Public Tasks_DView As DataView

    ''' <summary>
    ''' Ispravni, neizvrseni zadaci ciji je planirani dan dosao (planirani dan &lt;= in_Time).
    ''' </summary>
    Public Function Get_Tasks_For_Execute(ByVal in_Time As Date) As List(Of cls_ser_TASK_Item)
        ' The returned list keeps the order of List_Tasks, and the items are the same objects, not
        ' copies.
        Dim ret_List As New List(Of cls_ser_TASK_Item)
        For Each item As cls_ser_TASK_Item In List_Tasks
            ' The comparison includes the time of day, so a task planned for 08:00 is picked only
            ' once in_Time reaches 08:00 on that day.
            If item.p_Task_OK AndAlso Not item.v_Finished AndAlso item.v_Planned_Time <= in_Time Then
                ret_List.Add(item)
            End If
        Next
        Return ret_List
    End Function

    ''' <summary>
    ''' Each call builds a new table and view, so a grid still bound to the previous Tasks_DView
    ''' will not see the refreshed data.
    ''' </summary>
    Public Sub Fill_DTable()
        Tasks_DTable = New DataTable
        Tasks_DTable.Columns.Add("ID", Type.GetType("System.Int32"))
        Tasks_DTable.Columns.Add("v_Name", Type.GetType("System.String"))
        Tasks_DTable.Columns.Add("v_Type", Type.GetType("System.String"))
        Tasks_DTable.Columns.Add("v_Planned_Time", Type.GetType("System.DateTime"))
        Tasks_DTable.Columns.Add("v_Execution_Time", Type.GetType("System.DateTime"))
        ' The flag columns are String, not Boolean, because they receive the grid display text
        ' from mod_settings_Get_Value_ForGrid_BOOLEAN.
        Tasks_DTable.Columns.Add("v_Finished", Type.GetType("System.String"))
        Tasks_DTable.Columns.Add("p_Task_OK", Type.GetType("System.String"))
        Tasks_DTable.Columns.Add("p_Task_Error", Type.GetType("System.String"))
        Tasks_DTable.Columns.Add("main_full_file_name", Type.GetType("System.String"))
        Tasks_DTable.Columns.Add("v_SQL_script", Type.GetType("System.String"))

        For Each item As cls_ser_TASK_Item In List_Tasks
            Dim nRow As DataRow = Tasks_DTable.NewRow
            nRow("ID") = item.ID
            nRow("v_Name") = item.v_Name
            nRow("v_Type") = item.v_Type
            ' Godina 1 (nezadano vrijeme) ostaje prazna celija.
            If item.v_Planned_Time.Year <> 1 Then nRow("v_Planned_Time") = item.v_Planned_Time
            ' A year-1 execution time, like the planned time above, is left as DBNull so the grid
            ' shows an empty cell.
            If item.v_Execution_Time.Year <> 1 Then nRow("v_Execution_Time") = item.v_Execution_Time
            nRow("v_Finished") = mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(item.v_Finished)
            nRow("p_Task_OK") = mod_SETTINGS.mod_settings_Get_Value_ForGrid_BOOLEAN(item.p_Task_OK)
            nRow("p_Task_Error") = item.p_Task_Error
            nRow("main_full_file_name") = item.main_full_file_name
            nRow("v_SQL_script") = item.v_SQL_script
            Tasks_DTable.Rows.Add(nRow)
        Next
        ' DefaultView belongs to the newly built table, so any sort or filter on it must be set
        ' again after each Fill_DTable.
        Tasks_DView = Tasks_DTable.DefaultView
    End Sub
End Class
