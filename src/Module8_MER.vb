' Holds e-invoice reference data and feature switches. This covers provider codes, lookup tables
' for invoice types, tax types and e-invoice business processes, and subs that show or hide
' main-form controls for fiscalisation 2, tips and return fees. Each Set_…_Active sub reads one
' configuration flag and applies matching visibility or enabled states to controls on
' memfrm_frmMain. These subs therefore need that form and its user controls to exist, and must run
' again whenever the flag changes. The lookup tables are fixed in code and rebuilt on every call.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlParameter
Imports System.Data.SqlServerCe
Imports System.Xml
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

Public Module Module8_MER
    ''' <summary>
    ''' The MER credentials and OIB are plain public module strings. Nothing in this module sets or
    ''' reads them.
    ''' </summary>
    Public MER_UserName As String
    Public MER_Password As String
    Public MER_OIB As String

    ''' <summary>
    ''' Starts as True, and nothing in this module changes it.
    ''' </summary>
    Public MER_IS_TEST_MODE As Boolean = True
    ''' <summary>
    ''' These values are compared with
    ''' varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider_Index when waiting e-invoices are
    ''' sent. E_POSLOVANJE opens its workspace, MER runs the batch send, and BEZ_PROVIDERA is
    ''' refused with an error.
    ''' </summary>
    Public Enum Enum_ERACUN_PROVIDERI
        BEZ_PROVIDERA = 0
        E_POSLOVANJE = 1
        MER = 2
    End Enum

    ''' <summary>
    ''' Names for tax types 1–4. mod_datatables_get_TIPOVI_POREZA and Get_TIP_POREZA_NAME_BY_ID both
    ''' use them, so the table and the reverse lookup always show the same text.
    ''' </summary>
    Public str_POREZNA_STOPA As String = "POREZNA STOPA"
    Public str_OSLOBODENJE As String = "OSLOBOĐENJE"
    Public str_NE_PODLIJEZE_OPOREZIVANJU As String = "NE PODLIJEŽE OPOREZIVANJU"
    Public str_PROLAZNA_STAVKA As String = "PROLAZNA STAVKA"
    Public str_NEPOZNATI_POSREDNIK As String = "NEPOZNATI POSREDNIK"

    Public Sub MAKNI_POSLIJE_POREZNE_STOPE()

    End Sub

    Public Sub MAKNI_POSLIJE()

    End Sub

    ''' <summary>
    ''' Builds an Index/Oznaka/Opis table of seven invoice types, indexed 1–7; R1 and R2 use their
    ''' code as the description. On failure the error is logged with code 340907 and the partly
    ''' built table is returned.
    ''' </summary>
    Public Function mod_datatables_get_TIP_RACUNA() As DataTable

        Dim myTable As New DataTable

        Try

            myTable.Columns.Add("Index", System.Type.GetType("System.Int32"))
            myTable.Columns.Add("Oznaka", System.Type.GetType("System.String"))
            myTable.Columns.Add("Opis", System.Type.GetType("System.String"))

            myTable.Rows.Add(1, "R1", "R1")
            myTable.Rows.Add(2, "R2", "R2")

            myTable.Rows.Add(3, "PO", "Tuzemni prijenos porezne obveze")

            myTable.Rows.Add(4, "E1", "Isporuka dobara unutar EU")
            myTable.Rows.Add(5, "E2", "Obavljene usluge unutar EU")

            myTable.Rows.Add(6, "II", "Izvozne isporuke")

            myTable.Rows.Add(7, "ODOBRENJE", "Odobrenje")

            Return myTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & ex.ToString)

            Return myTable
        End Try

    End Function

    ''' <summary>
    ''' Builds an Index/Name table of tax types using the same IDs 1–4 that
    ''' Get_TIP_POREZA_NAME_BY_ID decodes. A new type needs both a row here and a case there.
    ''' </summary>
    Public Function mod_datatables_get_TIPOVI_POREZA() As DataTable

        Dim myTable As New DataTable

        Try

            myTable.Columns.Add("Index", System.Type.GetType("System.Int32"))

            myTable.Columns.Add("Name", System.Type.GetType("System.String"))

            myTable.Rows.Add(1, str_POREZNA_STOPA)
            myTable.Rows.Add(2, str_OSLOBODENJE)
            myTable.Rows.Add(3, str_NE_PODLIJEZE_OPOREZIVANJU)
            myTable.Rows.Add(4, str_PROLAZNA_STAVKA)

            Return myTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & ex.ToString)

            Return myTable
        End Try

    End Function

    ''' <summary>
    ''' Reverse lookup for tax type IDs; for example, 3 gives NE PODLIJEŽE OPOREZIVANJU. Zero,
    ''' negative or any other unknown ID returns an empty string rather than raising an error.
    ''' </summary>
    Public Function Get_TIP_POREZA_NAME_BY_ID(ByVal inID As Integer) As String
        Select Case inID
            Case 1
                Return str_POREZNA_STOPA
            Case 2
                Return str_OSLOBODENJE
            Case 3
                Return str_NE_PODLIJEZE_OPOREZIVANJU
            Case 4
                Return str_PROLAZNA_STAVKA
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds an Index/Oznaka/Name table of twelve e-invoice business processes. Index n always
    ''' pairs with code Pn; for example, 9 is P9, used for credit notes and negative amounts.
    ''' </summary>
    Public Function mod_datatables_get_ERACUN_POSLOVNI_PROCESI() As DataTable

        Dim myTable As New DataTable

        Try

            myTable.Columns.Add("Index", System.Type.GetType("System.Int32"))
            myTable.Columns.Add("Oznaka", System.Type.GetType("System.String"))

            myTable.Columns.Add("Name", System.Type.GetType("System.String"))

            myTable.Rows.Add(1, "P1", "Izdavanje računa za isporuke robe i usluga prema narudžbenicama, na temelju ugovora.")
            myTable.Rows.Add(2, "P2", "Periodično izdavanje računa za isporuke robe i usluga na temelju ugovora.")
            myTable.Rows.Add(3, "P3", "Izdavanje računa za isporuku prema samostalnoj narudžbenici.")
            myTable.Rows.Add(4, "P4", "Plaćanje unaprijed(avansno plaćanje).")
            myTable.Rows.Add(5, "P5", "Plaćanje na licu mjesta.")
            myTable.Rows.Add(6, "P6", "Plaćanje prije isporuke, na temelju narudžbenice.")
            myTable.Rows.Add(7, "P7", "Izdavanje računa s referencama na otpremnicu.")
            myTable.Rows.Add(8, "P8", "Izdavanje računa s referencama na otpremnicu i primku.")
            myTable.Rows.Add(9, "P9", "Odobrenja ili računi s negativnim iznosima uključujući i povrat prazne ambalaže.")
            myTable.Rows.Add(10, "P10", "Izdavanje korektivnog računa (storniranje ili ispravak računa).")
            myTable.Rows.Add(11, "P11", "Izdavanje djelomičnoga i konačnog računa.")
            myTable.Rows.Add(12, "P12", "Samoizdavanje računa.")
            Return myTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & ex.ToString)

            Return myTable
        End Try

    End Function

    ''' <summary>
    ''' v_U_Sustavu_PDV drives both branches, which set the same six items to opposite states. Those
    ''' items are the unfiscalised e-invoice label on all four user controls and two admin toolbar
    ''' tools. The tools are fetched by key string, so renaming a tool in the designer means
    ''' changing its key here too.
    ''' </summary>
    Public Sub Set_FISKALIZACIJA2_Active()
        If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
            memfrm_frmMain.UC_Admin.lbl_nefiskal_eracuni_info.Visible = True
            memfrm_frmMain.UC_Djelatnik.lbl_nefiskal_eracuni_info.Visible = True
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_nefiskal_eracuni_info.Visible = True
            memfrm_frmMain.UC_Login.lbl_nefiskal_eracuni_info.Visible = True

            memfrm_frmMain.UC_Admin.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_cekanje").SharedProps.Visible = True

            memfrm_frmMain.UC_Admin.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_bpos").SharedProps.Visible = True
        Else
            memfrm_frmMain.UC_Admin.lbl_nefiskal_eracuni_info.Visible = False
            memfrm_frmMain.UC_Djelatnik.lbl_nefiskal_eracuni_info.Visible = False
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_nefiskal_eracuni_info.Visible = False
            memfrm_frmMain.UC_Login.lbl_nefiskal_eracuni_info.Visible = False

            memfrm_frmMain.UC_Admin.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_cekanje").SharedProps.Visible = False

            memfrm_frmMain.UC_Admin.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_bpos").SharedProps.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' SupAdm_KORISTENJE_NAPOJNICA shows or hides the unfiscalised-tips label on all four controls.
    ''' It also enables or disables the four admin tip management and report entries together.
    ''' </summary>
    Public Sub Set_NAPOJNICA_Active()
        If varConfig_SUPER_ADMIN.SupAdm_KORISTENJE_NAPOJNICA Then
            memfrm_frmMain.UC_Admin.lbl_nefiskal_napojnice_info.Visible = True
            memfrm_frmMain.UC_Djelatnik.lbl_nefiskal_napojnice_info.Visible = True
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_nefiskal_napojnice_info.Visible = True
            memfrm_frmMain.UC_Login.lbl_nefiskal_napojnice_info.Visible = True

            memfrm_frmMain.UC_Admin.udd_manag_napojnice.Enabled = True
            memfrm_frmMain.UC_Admin.udd_manag_fisk_napojnice.Enabled = True

            memfrm_frmMain.UC_Admin.udd_izvj_napojnica.Enabled = True
            memfrm_frmMain.UC_Admin.udd_izvj_prometa_i_napojnica.Enabled = True
        Else
            memfrm_frmMain.UC_Admin.lbl_nefiskal_napojnice_info.Visible = False
            memfrm_frmMain.UC_Djelatnik.lbl_nefiskal_napojnice_info.Visible = False
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_nefiskal_napojnice_info.Visible = False
            memfrm_frmMain.UC_Login.lbl_nefiskal_napojnice_info.Visible = False

            memfrm_frmMain.UC_Admin.udd_manag_napojnice.Enabled = False
            memfrm_frmMain.UC_Admin.udd_manag_fisk_napojnice.Enabled = False

            memfrm_frmMain.UC_Admin.udd_izvj_napojnica.Enabled = False
            memfrm_frmMain.UC_Admin.udd_izvj_prometa_i_napojnica.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The return-fee labels exist only on the two staff controls, so admin and login controls are
    ''' untouched. The caption label and the value label always switch together.
    ''' </summary>
    Public Sub Set_POV_NAK_Active()
        If varConfig_SUPER_ADMIN.SupAdm_KORISTENJE_POVRATNE_NAKNADE Then
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_pov_nak_static.Visible = True
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_pov_nak.Visible = True

            memfrm_frmMain.UC_Djelatnik.lbl_pov_nak_static.Visible = True
            memfrm_frmMain.UC_Djelatnik.lbl_pov_nak.Visible = True
        Else
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_pov_nak_static.Visible = False
            memfrm_frmMain.UC_Djelatnik_TOUCH.lbl_pov_nak.Visible = False

            memfrm_frmMain.UC_Djelatnik.lbl_pov_nak_static.Visible = False
            memfrm_frmMain.UC_Djelatnik.lbl_pov_nak.Visible = False
        End If
    End Sub

    Private Function Send_eRacun_MojeRacun_FISKALIZACIJA2_XXXXXXXXXXXXXXX(XMLeBILL As XmlDocument) As Boolean
        Try

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Module
