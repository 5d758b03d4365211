' Holds Croatian UI text for the e-invoice screens: grid column headers, field prompts and the
' titles of the admin lists. Each value is a public, non-constant module field. Any code can read
' it by name, and any code can replace it at run time.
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

Public Module Module2

    Public str_GridHeader_FISK_ID As String = "FiskID"
    Public str_GridHeader_NARUDZBENICA As String = "Narudžbenica"

    Public str_PT_PERIOD As String = "Period:"

    Public str_UC_Admin_tool_man_E_RACUNI As String = "E-Računi"

    Public str_GridHeader_POSREDNIK As String = "Posrednik"

    ''' <summary>
    ''' The two list titles below name the two admin views of e-invoices. One covers every e-invoice
    ''' in a chosen period. The other covers only those still waiting to be sent to the
    ''' intermediary.
    ''' </summary>
    Public str_UC_Admin_tool_man_E_RACUNI_PERIOD As String = "Lista svih E-Računa za period"

    Public str_UC_Admin_tool_man_E_RACUNI_CEKANJE As String = "E-računi u čekanju na slanje"

    Public str_PT_E_RACUN_IDENTIFIKATOR As String = "E-Račun identifikator:"
    Public str_PT_E_RACUN_POSREDNIK As String = "E-Račun posrednik:"

End Module
