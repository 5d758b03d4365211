''' <summary>
''' Ishod dijaloga frm_Dbase_CONNECTION_ERROR (FormMode): samo CONNECTION_OK dopusta nastavak
''' pokretanja, svaki drugi ishod zavrsava program (mod_database_DATABASE_INIT_ALL).
''' </summary>
Public Enum Enum_Dbase_Connection_Form_Mode
    CONNECTION_ERROR = 0
    CONNECTION_OK = 1
End Enum
