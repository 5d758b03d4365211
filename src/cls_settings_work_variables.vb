''' <summary>
''' Radne varijable koje program sam zapisuje (cnfg\bpos_work_var.bps).
''' </summary>
<Serializable()>
Public Class cls_settings_work_variables
    Public var_Work_FISKALIZACIJA_PREDHODNIH_GODINA_PROVJERENA As Boolean
    ''' <summary>
    ''' Vrijeme zadnje automatske CSV arhive; TimerBackup_CSV pokrece novu nakon CSV_Backup_INTERVAL sati.
    ''' </summary>
    Public var_Work_LAST_CSV_ARCHIVE As Date
End Class
