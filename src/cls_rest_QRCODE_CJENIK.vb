''' <summary>
''' Cjenik za web stranicu s QR kodom: artikli s cijenama koji se šalju na web servis
''' (frm_Pub_WAIT_BW_MAIN, UPLOAD_QR_KOD_WEB_CJENIK).
''' </summary>
Public Class cls_rest_QRCODE_CJENIK

    ''' <summary>
    ''' Stupci: ar_sifra, ar_naziv, ar_jmj, ar_cijena_mpc_1 (kako ih vraća Osnovno_Get_ARTIKLI).
    ''' </summary>
    Public Cjenik_DTable As DataTable
    Public Kreirano As DateTime = Now

End Class
