''' <summary>
''' Serializable holder for a usage flag and two integer start/end hour pairs.
''' </summary>
<Serializable()>
Public Class cls_settings_radno_vrijeme

    Public Is_Used As Boolean
    Public Period_1_Hours_START As Integer
    Public Period_1_Hours_END As Integer
    Public Period_2_Hours_START As Integer
    Public Period_2_Hours_END As Integer

    Sub New()

    End Sub

End Class
