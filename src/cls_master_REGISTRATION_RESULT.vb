''' <summary>
''' Public-field result record: licence and administrator details, an activation code, and an error
''' code with description.
''' </summary>
Public Class cls_master_REGISTRATION_RESULT

    Public res_Licence_ID As Integer
    Public res_Administrator_ID As Integer
    Public res_Administrator_Name As String
    Public res_Administrator_OIB As String
    Public res_Administrator_Tvrtka As String
    Public ActivationCode As String
    Public RegError_Enum As Integer
    Public RegError_Description As String
End Class
