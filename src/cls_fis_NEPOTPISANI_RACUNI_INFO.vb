''' <summary>
''' Plain data holder with three groups of fields, each made of a count, a timestamp and an integer
''' hour difference.
''' </summary>
Public Class cls_fis_NEPOTPISANI_RACUNI_INFO
    Public Nepotpisani_Racuni_COUNT As Integer
    Public Nepotpisani_Racuni_TOP_Vrijeme As DateTime
    Public Nepotpisani_Racuni_TOP_Sati_Razlika As Integer

    Public Nepotpisane_Napojnice_COUNT As Integer
    Public Nepotpisane_Napojnice_TOP_Vrijeme As DateTime
    Public Nepotpisane_Napojnice_TOP_Sati_Razlika As Integer

    Public Nepotpisani_ERacuni_COUNT As Integer
    Public Nepotpisani_ERacuni_TOP_Vrijeme As DateTime
    Public Nepotpisani_ERacuni_TOP_Sati_Razlika As Integer
End Class
