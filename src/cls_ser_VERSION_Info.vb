''' <summary>
''' Verzija programa ili baze podataka u tri broja (npr. 5.3.1). Brojevi se uspoređuju jedan po jedan
''' (mod_public_Check_DB_Program_Version_*); tekst verzije uspoređuje se s verzijom iz opisa na web poslužitelju.
''' </summary>
Public Class cls_ser_VERSION_Info

    Public version_number_1 As Integer
    Public version_number_2 As Integer
    Public version_number_3 As Integer

    Public Sub New(ByVal in_Number_1 As Integer, ByVal in_Number_2 As Integer, ByVal in_Number_3 As Integer)
        version_number_1 = in_Number_1
        version_number_2 = in_Number_2
        version_number_3 = in_Number_3
    End Sub

    ''' <summary>
    ''' "5.3.1"
    ''' </summary>
    Public Function Get_Version_String() As String
        Return version_number_1.ToString & "." & version_number_2.ToString & "." & version_number_3.ToString
    End Function

End Class
