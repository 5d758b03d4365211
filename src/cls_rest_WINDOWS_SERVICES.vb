' Reads Windows services into a sorted DataTable, finds a ServiceController by service name, and
' starts a service by launching net.exe with the runas verb so it runs elevated. Both lookups take
' a fresh snapshot from ServiceController.GetServices on each call, and no state is kept between
' calls.
Imports System.ServiceProcess

Public Class cls_rest_WINDOWS_SERVICES

    Public Function Get_Services_DTable() As DataTable

        Dim RetDTable As DataTable = mod_datatables_empty_Get_SERVICES_LIST()
        Dim NEWROW As DataRow

        Dim ALL_SERVICES() As ServiceController = ServiceController.GetServices()

        For Each CURSERVICE As ServiceController In ALL_SERVICES

            NEWROW = RetDTable.NewRow
            NEWROW("service_name") = CURSERVICE.ServiceName
            NEWROW("service_display_name") = CURSERVICE.DisplayName

            NEWROW("service_status") = CURSERVICE.Status.ToString
            ' Stores the numeric ServiceControllerStatus value beside its text, for example
            ' Running as 4 and Stopped as 1.
            NEWROW("service_status_int") = CURSERVICE.Status

            RetDTable.Rows.Add(NEWROW)

        Next

        ' DataView.ToTable returns a new table in sort order; the unsorted RetDTable is not
        ' returned.
        Dim NDV As DataView = RetDTable.DefaultView
        NDV.Sort = "service_name"
        Dim NDTable As DataTable = NDV.ToTable

        Return NDTable

    End Function

    ''' <summary>
    ''' Matches on ServiceName, not DisplayName, and returns Nothing when no service has that name.
    ''' </summary>
    Public Function Get_ServiceController_By_Name(ByVal Service_Name As String) As ServiceController

        Dim RetValue As ServiceController = Nothing
        Dim ALL_SERVICES() As ServiceController = ServiceController.GetServices()

        For Each CURSERVICE As ServiceController In ALL_SERVICES
            If CURSERVICE.ServiceName = Service_Name Then
                RetValue = CURSERVICE
                Exit For
            End If
        Next
        Return RetValue
    End Function

    Public Sub START_SQL_SERVICE(ByVal in_Service_Name As String)
        Try
            Dim startInfo = New ProcessStartInfo
            startInfo.Verb = "runas"
            startInfo.FileName = "net.exe"
            ' Embedded quotes are removed so the name stays one quoted argument; for example, a
            ' name of My"Svc becomes start "MySvc".
            startInfo.Arguments = "start """ & Replace(in_Service_Name, """", "") & """"
            ' Process.Start does not wait for net.exe to finish, and any exception is swallowed,
            ' including the one raised when the elevation prompt is declined.
            Process.Start(startInfo)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Defines the column layout that Get_Services_DTable fills.
    ''' </summary>
    Private Function mod_datatables_empty_Get_SERVICES_LIST() As DataTable
        Dim RetDTable As DataTable

        RetDTable = New DataTable
        RetDTable.Columns.Add("service_name", Type.GetType("System.String"))
        RetDTable.Columns.Add("service_display_name", Type.GetType("System.String"))
        RetDTable.Columns.Add("service_status", Type.GetType("System.String"))
        RetDTable.Columns.Add("service_status_int", Type.GetType("System.Int32"))

        Return RetDTable
    End Function

End Class
