''' <summary>
''' Postavke CSV arhive (cnfg\backup_csv.pfx).
''' </summary>
<Serializable()>
Public Class cls_settings_backup_csv
    ''' <summary>
    ''' Ukljucuje TimerBackup_CSV glavne forme.
    ''' </summary>
    Public CSV_Backup_AUTO As Boolean
    Public CSV_Backup_ON_EXIT As Boolean
    ''' <summary>
    ''' Razmak izmedu dvije automatske arhive, u satima.
    ''' </summary>
    Public CSV_Backup_INTERVAL As Integer
End Class
