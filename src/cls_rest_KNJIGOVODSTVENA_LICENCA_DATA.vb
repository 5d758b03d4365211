''' <summary>
''' Klijent knjigovodstva odabran s popisa udaljenih korisnika (frm_Pub_LIST_SELECT_BIG, REMOTE_USERS): veza na njegovu
''' bazu podataka i njegova licenca (kopija glavne licence s podacima objekta i tvrtke klijenta).
''' </summary>
Public Class cls_rest_KNJIGOVODSTVENA_LICENCA_DATA
    Public Selected_DB_Obj As cls_settings_dbase
    Public Selected_Licence As cls_settings_licence
End Class
