' Turns numeric status codes into values of the local ERACUN_STATUS_PRODUX enumeration, and
' declares plain data holders for outgoing document records, their status history, reporting
' requests and send responses. The lookup function produces the status as a string, and
' ZLATNI_OUT_RN_OBJ and PONDI_OUT_RN_OBJ both use StatusHistory and EReportingRequest for their
' nested lists.
Imports System.Xml

Public Module mod_XXX_TEMP

    Public Function eRacun_Zlatni_RN_FISKALIZACIJA2_UpdateStatus(dFromDate As Date,
                                                                 dModifiedFromDate As Date)

        Try

            Return Nothing

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


    End Function


    Public Function eRacun_MER_FISKALIZACIJA2_UpdateStatus(dFromDate As Date,
                                                           dModifiedFromDate As Date)

        Return Nothing

    End Function

    ''' <summary>
    ''' Looks the code up in a fixed Select Case and returns the enum value converted to a string,
    ''' which gives its underlying number rather than its member name.
    ''' </summary>
    Public Function eRacun_GetStatusFromID_MER(iID As Int32) As String

        ' Stays empty for any code without a matching Case, such as 0 or 50, so callers must treat
        ' an empty string as an unknown status.
        Dim sStatusID As String = ""

        Try

            Select Case iID
                ' Worked example: a code of 30 matches the POSLAN case, which holds 3, so the
                ' function returns "3". Codes 10 and 20 both return "1".
                Case 10 : sStatusID = ERACUN_STATUS_PRODUX.ZAPRIMLJEN
                Case 20 : sStatusID = ERACUN_STATUS_PRODUX.ZAPRIMLJEN 'UMJESTO U SLANJU
                Case 30 : sStatusID = ERACUN_STATUS_PRODUX.POSLAN
                Case 40 : sStatusID = ERACUN_STATUS_PRODUX.ISPORUČEN
                Case 45 : sStatusID = ERACUN_STATUS_PRODUX.ODBIJEN

            End Select

        Catch ex As Exception

        End Try

        Return sStatusID
    End Function


    Private Function Send_eRacun_ZlatniRacun_FISKALIZACIJA2(XMLeBILL As XmlDocument) As Boolean
        Return Nothing
    End Function


    ''' <summary>
    ''' Values run from 1 to 10. The lookup above only ever produces 1, 3, 4 or 6, so the other
    ''' members never come from that mapping.
    ''' </summary>
    Public Enum ERACUN_STATUS_PRODUX
        ZAPRIMLJEN = 1
        U_SLANJU = 2
        POSLAN = 3
        ISPORUČEN = 4
        ODOBREN = 5
        ODBIJEN = 6
        PLACEN_SVE = 7
        PLACEN_DJELOMICNO = 8
        NEUSPJESNA_ISPORUKA = 9
        NIJE_OTVOREN_5_DANA = 10
    End Enum


    Public Function eRacun_Pondi_FISKALIZACIJA2_UpdateStatus(dFromDate As Date,
                                                             dModifiedFromDate As Date)
        Try


            Return Nothing

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


    End Function


End Module

''' <summary>
''' Holds insertedOn as text, so any date in it is kept exactly as received and is not parsed.
''' </summary>
Public Class DocumentSendResponse

    Public Property insertedOn As String
    Public Property id As Integer
    Public Property message As String

End Class

Public Class MERD_RN_SEND_Response

    ''' <summary>
    ''' Every member is a String, including the identifier and the Created, Sent, Modified and
    ''' Delivered timestamps, so converting them is left to whatever code reads them.
    ''' </summary>
    Public Property ElectronicId As String
    Public Property DocumentNr As String
    Public Property DocumentTypeId As String
    Public Property DocumentTypeName As String
    Public Property StatusName As String
    Public Property RecipientBusinessNumber As String
    Public Property RecipientBusinessUnit As String
    Public Property RecipientBusinessName As String
    Public Property Created As String
    Public Property Sent As String
    Public Property Modified As String
    Public Property Delivered As String

End Class
'*************************************************************************************************************************


Public Class MER_OUT_RN_OBJ

    ''' <summary>
    ''' Unlike the send response, ElectronicId, DocumentTypeId and StatusId are integers here, and
    ''' StatusId is the kind of code the lookup function accepts.
    ''' </summary>
    Public ElectronicId As Int32
    Public DocumentNr As String
    Public DocumentTypeId As Int32
    Public DocumentTypeName As String
    Public StatusId As Int32
    Public StatusName As String
    Public SenderBusinessName As String
    Public SenderBusinessNumber As String
    Public Sent As String
    Public Delivered As String


End Class
'*************************************************************************************************************************

Public Class ZLATNI_OUT_RN_OBJ

    Public id As String
    Public brojDokumenta As String
    Public tipDokumenta As String
    Public vrijemeIzdavanja As DateTime ' 2016-07-11 10:59:01
    Public iznos As Double ' "totalAmount": 65.88,
    Public valuta As String

    Public nazivProdavatelja As String
    Public oibProdavatelja As String
    Public poslovnaJedinicaProdavatelja As String

    Public nazivKupca As String
    Public oibKupca As String
    Public poslovnaJedinicaKupca As String

    ''' <summary>
    ''' Holds the current integer status code, while sviStatusi keeps the full list of earlier
    ''' statuses.
    ''' </summary>
    Public trenutniStatus As Int32
    ''' <summary>
    ''' Neither list is created by the class, so both stay Nothing until they are assigned.
    ''' </summary>
    Public sviStatusi As List(Of StatusHistory)
    Public eIzvjestavanjeZahtjevi As List(Of EReportingRequest)

End Class

Public Class PONDI_OUT_RN_OBJ

    Public id As Int32
    ''' <summary>
    ''' insertedOn and modifiedOn are real Date values here, while the send response keeps
    ''' insertedOn as text.
    ''' </summary>
    Public insertedOn As Date
    Public modifiedOn As Date

    Public documentId As String
    Public documentType As String
    Public issuedOn As Date
    Public amount As Double
    Public currency As String

    Public supplierPartyName As String
    Public supplierPartyVATId As String
    Public supplierPartyBusinessUnit As String
    Public supplierPartyGLN As String

    Public customerPartyName As String
    Public customerPartyVATId As String
    Public customerPartyBusinessUnit As String
    Public customerPartyGLN As String

    Public status As Int32
    ''' <summary>
    ''' statusHistory and eReportingRequests also start as Nothing and must be assigned before items
    ''' are added.
    ''' </summary>
    Public statusHistory As List(Of StatusHistory)
    Public eReportingRequests As List(Of EReportingRequest)

End Class

''' <summary>
''' Each entry pairs an integer status with its text and the time it was recorded.
''' </summary>
Public Class StatusHistory

    Public createdOn As Date
    Public status As Int32
    Public statusText As String


End Class

Public Class EReportingRequest

    Public type As Int32
    Public description As String
    Public createdOn As Date
    Public success As Boolean
    Public errorCode As String
    Public errorDescription As String
    Public completedOn As Date
    Public referenceId As String
    ''' <summary>
    ''' paymentDate and rejectionDate are strings, while createdOn and completedOn are Date values.
    ''' </summary>
    Public paymentDate As String
    Public paidAmount As Double
    Public paymentType As Int32
    Public rejectionDate As String
    Public rejectionType As Int32
    Public rejectionReason As String


End Class

''' <summary>
''' Marked Serializable so the whole set of tables can be serialized together, and DataTable itself
''' supports serialization.
''' </summary>
<Serializable()> Public Class cls_rest_KPD_SIFRARNIK_Tosave

    Public RAW_DATATABLE As DataTable
    Public FULL_DATATABLE As DataTable
    Public var_A_DataTable As System.Data.DataTable
    Public var_00_DataTable As System.Data.DataTable
    Public var_00x0_DataTable As System.Data.DataTable
    Public var_00x00_DataTable As System.Data.DataTable
    Public var_00x00x0_DataTable As System.Data.DataTable
    Public var_00x00x00_DataTable As System.Data.DataTable

End Class
