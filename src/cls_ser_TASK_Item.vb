''' <summary>
''' Jedan automatski zadatak iz mape tasks\ (vidi mod_TASK): zaglavlje od pet redova, zatim &lt;body&gt;
''' i tijelo (SQL skripta ili postavka fiskalizacije).
''' </summary>
Public Class cls_ser_TASK_Item
    ''' <summary>
    ''' Redni broj datoteke u listi, dodjeljuje ga mod_task_Get_TASK_ALL.
    ''' </summary>
    Public ID As Integer

    Public main_full_file_name As String = ""
    Public main_full_file_path As String = ""
    Public main_full_txt_body As String = ""

    Public v_Name As String = ""
    Public v_Type As String = ""
    ''' <summary>
    ''' Dan od kojeg se zadatak izvodi; godina 1 znaci da nije zadan.
    ''' </summary>
    Public v_Planned_Time As Date
    Public v_Execution_Time As Date
    Public v_Finished As Boolean
    Public v_SQL_script As String = ""

    ''' <summary>
    ''' Rezultat citanja datoteke: False kad zaglavlje nije ispravno (greska u p_Task_Error).
    ''' </summary>
    Public p_Task_OK As Boolean
    Public p_Task_Error As String = ""

    ''' <summary>
    ''' Zadatak je ispravan kad ima naziv, tip, planirani dan i tijelo.
    ''' </summary>
    Public Function Is_task_OK() As Boolean
        If v_Name Is Nothing OrElse v_Name.Trim = "" Then Return False
        If v_Type Is Nothing OrElse v_Type.Trim = "" Then Return False
        If v_Planned_Time.Year = 1 Then Return False
        If v_SQL_script Is Nothing OrElse v_SQL_script.Trim = "" Then Return False
        Return True
    End Function
End Class
