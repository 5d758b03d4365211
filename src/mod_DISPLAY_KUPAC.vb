' Holds the shared customer-display object and lists the supported display models as a DataTable.
' Each row gives a model's ID, name, description and the control sequences for cursor, clearing
' and blinking.
Option Strict On
Option Explicit On

Imports System.IO.Ports

Module mod_DISPLAY_KUPAC

    Public DisplayKupacObj As cls_ser_DISPLAY_KUPAC

    Public Function GetKupacDisplay_Devices_DataTable() As DataTable

        'Inicjalizacija Display-a
        Dim Res_datatable As New DataTable

        ' Column types are looked up by name through Type.GetType. DeviceID is the only numeric
        ' column, and every other column is a string.
        Res_datatable.Columns.Add("DeviceID", System.Type.GetType("System.Int32"))
        Res_datatable.Columns.Add("DeviceName", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("DeviceDescription", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("CONTROL_Cursor_Home", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("CONTROL_Text_Clear", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("CONTROL_Cursor_OFF", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("CONTROL_Cursor_ON", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("CONTROL_Blink_ON", System.Type.GetType("System.String"))
        Res_datatable.Columns.Add("CONTROL_Blink_OFF", System.Type.GetType("System.String"))

        ' Row 1 is a default entry whose description and control columns are all empty strings.
        Res_datatable.Rows.Add(1, "Default", "", "", "", "", "", "", "")
        ' Control columns hold text that spells out character codes, such as the characters of
        ' "Chr(12)", not the codes themselves. Rows 3 and 4 differ from this row only in name,
        ' description and cursor-home text.
        Res_datatable.Rows.Add(2, str_DISPLAY_KUPAC_BIXOLON_BCD_1100, "BCD-1100D, Vakumski flourescentni display za kupca (VFD), Broj znakova 40 (20 znakova × 2 reda), Svijetlina 700 cd / m2, Kut gledanja 52°(5 pozicija), Horizontalna rotacija Max. 360°.", "Chr(27) + Chr(91)+ Chr(72)", "Chr(12)", "Chr(31) + Chr(67) + Chr(0)", "Chr(31) + Chr(67) + Chr(1)", "Chr(31) + Chr(69) + Chr(6)", "Chr(31) + Chr(69) + Chr(0)")
        Res_datatable.Rows.Add(3, str_DISPLAY_KUPAC_BIXOLON_BCD_2000_2L, "BCD-2000, Vakumski flourescentni display za kupca (VFD), Broj znakova 40 (20 znakova × 2 reda), Svijetlina 700 cd / m2, Kut gledanja 52°(5 pozicija), Horizontalna rotacija Max. 360°.", "Chr(11)", "Chr(12)", "Chr(31) + Chr(67) + Chr(0)", "Chr(31) + Chr(67) + Chr(1)", "Chr(31) + Chr(69) + Chr(6)", "Chr(31) + Chr(69) + Chr(0)")
        Res_datatable.Rows.Add(4, str_DISPLAY_KUPAC_BIXOLON_BCD_2000_4L, "BCD-2000, Vakumski flourescentni display za kupca (VFD), Broj znakova 120 (20 znakova × 4 reda), Svijetlina 700 cd / m2, Kut gledanja 52°(5 pozicija), Horizontalna rotacija Max. 360°.", "Chr(11)", "Chr(12)", "Chr(31) + Chr(67) + Chr(0)", "Chr(31) + Chr(67) + Chr(1)", "Chr(31) + Chr(69) + Chr(6)", "Chr(31) + Chr(69) + Chr(0)")

        Return Res_datatable
    End Function

End Module
