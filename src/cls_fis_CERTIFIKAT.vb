Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Certifikat za fiskalizaciju (cert\certifikat.pfx) kako ga je ucitao Init_Config_GetCertificate.
''' v_private_key je tekst Modulus iz kljuca certifikata (prikazuje se kao dodatni opis); prazan
''' v_ERROR_Msg1 jedini je znak da je certifikat ispravno ucitan.
''' </summary>
Public Class cls_fis_CERTIFIKAT

    Public v_certificate As X509Certificate2
    Public v_private_key As String
    Public v_ERROR_Msg1 As String = ""
    Public v_Date_Expire As Date

    Public Sub New(ByVal in_Certificate As X509Certificate2, ByVal in_PrivateKey As String)
        v_certificate = in_Certificate
        v_private_key = in_PrivateKey
        If in_Certificate IsNot Nothing Then v_Date_Expire = in_Certificate.NotAfter
    End Sub

    ''' <summary>
    ''' Cijeli sati do isteka certifikata; istekao certifikat daje negativan broj.
    ''' </summary>
    Public Function Certificate_Hours_Left() As Integer
        Return CInt(Math.Floor((v_Date_Expire - Now).TotalHours))
    End Function

End Class
