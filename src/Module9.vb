' Checks how long fiscalisation has been outstanding and builds the message that blocks bill
' closing past a limit; also supplies an empty schema for extra barcodes. The description function
' reads the shared CurObj_NepotpisaniRacuni_Info snapshot, which must be filled before the call.
' While that snapshot is Nothing, the function returns an empty string.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlParameter
Imports System.Data.SqlServerCe
Imports System.Web
Imports System.Runtime.Serialization.Json
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports System.Math
Imports System.ServiceProcess
Imports ZXing
Imports ZXing.QrCode
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinToolbars
Imports ZXing.Common
Imports Infragistics.Win.UltraWinChart
Imports System.Management
Imports System.Security
Imports System.Net.Http
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Report
Imports BluePOSM_Pekara_Solsato

Public Module Module9
    ''' <summary>
    ''' Returns an empty table with the columns arbk_id_pk, arbk_ar_id_fk and arbk_ar_barcode, for
    ''' an item's extra barcodes. No rows are added.
    ''' </summary>
    Public Function mod_datatables_empty_Get_BAR_KODOVI_LISTA() As DataTable
        'DODATNI_BAR_KODOVI
        Dim myTable As New DataTable

        myTable.Columns.Add("arbk_id_pk", System.Type.GetType("System.Int32"))
        myTable.Columns.Add("arbk_ar_id_fk", System.Type.GetType("System.Int32"))
        myTable.Columns.Add("arbk_ar_barcode", System.Type.GetType("System.String"))
        Return myTable
    End Function

    Public Flag_Nefisk_racuni_WARNING_MsgBox As Boolean = False

    ''' <summary>
    ''' Hour limits for outstanding fiscalisation. Of these two, only the ZABRANA value is read in
    ''' this module.
    ''' </summary>
    Public PubVar_NEFISK_RACUNI_COUNT_SATI_POPUP As Integer = 36
    Public PubVar_NEFISK_RACUNI_COUNT_SATI_ZABRANA As Integer = 46

    Public CurObj_NepotpisaniRacuni_Info As cls_fis_NEPOTPISANI_RACUNI_INFO

    ''' <summary>
    ''' Takes the largest age in hours among unsigned invoices, tips and e-invoices, counting only
    ''' categories with a nonzero count. A category with count 0 is ignored whatever its age. Only a
    ''' maximum strictly above PubVar_NEFISK_RACUNI_COUNT_SATI_ZABRANA produces the blocking
    ''' message; otherwise the result is "". Example: invoices at 10 h, tips at 50 h with count 2,
    ''' e-invoices at 60 h with count 0. The maximum is 50, which is above 46, so the message is
    ''' returned. Exactly 46 h returns "".
    ''' </summary>
    Public Function FiskInfo_Get_BrojSatiNefiskaliziranihRacuna_Description() As String
        Dim OUT_MSG As String = ""

        Dim CountHourU As Integer = 0

        If CurObj_NepotpisaniRacuni_Info IsNot Nothing Then


            If CurObj_NepotpisaniRacuni_Info.Nepotpisani_Racuni_COUNT <> 0 Then
                CountHourU = CurObj_NepotpisaniRacuni_Info.Nepotpisani_Racuni_TOP_Sati_Razlika
            End If

            If CurObj_NepotpisaniRacuni_Info.Nepotpisane_Napojnice_COUNT <> 0 Then
                If CurObj_NepotpisaniRacuni_Info.Nepotpisane_Napojnice_TOP_Sati_Razlika > CountHourU Then
                    CountHourU = CurObj_NepotpisaniRacuni_Info.Nepotpisane_Napojnice_TOP_Sati_Razlika
                End If
            End If

            If CurObj_NepotpisaniRacuni_Info.Nepotpisani_ERacuni_COUNT <> 0 Then
                If CurObj_NepotpisaniRacuni_Info.Nepotpisani_ERacuni_TOP_Sati_Razlika > CountHourU Then
                    CountHourU = CurObj_NepotpisaniRacuni_Info.Nepotpisani_ERacuni_TOP_Sati_Razlika
                End If
            End If

        End If

        If CountHourU > PubVar_NEFISK_RACUNI_COUNT_SATI_ZABRANA Then
            OUT_MSG = "Akcija zaključka računa nije dozvoljena jer je potrebno obaviti postupak naknadne fiskalizacije! Postoje računi, napojnice ili ERačuni koji nisu fiskalizirani u roku od 48 sati!"
        End If

        Return OUT_MSG
    End Function
End Module
