' Plain data carrier made only of public fields, grouped by the section comments into licence,
' program, site and company, and fiscal data. It has no methods, so callers set and read the
' fields directly. String fields start as Nothing and DateTime fields as DateTime.MinValue until
' assigned.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Public Class cls_master_PING
    Public v_ID As Integer
    Public v_distributer_ID As Integer

    'licence
    Public v_licence_ID As Integer
    Public v_vrijeme_ping As DateTime
    Public v_lic_source As String
    Public v_lic_vrijeme_registracije As DateTime
    Public v_lic_hardware_ID As String
    Public v_lic_activation_code As String
    ''' <summary>
    ''' The numeric and text forms are separate fields and nothing here keeps them in step, so a
    ''' caller must set both.
    ''' </summary>
    Public v_lic_type_Enum As Integer
    Public v_lic_type_text As String
    Public v_lic_vrijeme_pocetak As DateTime
    Public v_lic_vrijeme_kraj As DateTime
    Public v_lic_demo As Boolean
    Public v_lic_vrijeme_isteka As DateTime

    'program
    Public v_prog_name As String
    ''' <summary>
    ''' As with the licence type, the numeric and text forms are set independently.
    ''' </summary>
    Public v_prog_user_type_int As Integer
    Public v_prog_user_type_text As String
    Public v_prog_type_Enum As Integer
    Public v_prog_type_Text As String
    Public v_prog_status As String
    Public v_prog_verzija As String
    Public v_prog_include As String

    'objekt i tvrtka - za daljinsku registraciju beosoblja
    Public v_objekt_tip As String
    Public v_objekt_naziv As String
    Public v_objekt_adresa_name As String
    Public v_objekt_adresa_broj As String
    Public v_objekt_mjesto_name As String
    Public v_objekt_mjesto_postanski_broj As String

    Public v_tvrtka_naziv As String
    Public v_tvrtka_adresa_name As String
    Public v_tvrtka_adresa_broj As String
    Public v_tvrtka_mjesto_name As String
    Public v_tvrtka_mjesto_postanski_broj As String
    Public v_tvrtka_vlasnik As String
    Public v_tvrtka_mb As String
    Public v_tvrtka_oib As String
    Public v_tvrtka_ziro_racun As String
    Public v_tvrtka_IBAN As String
    Public v_tvrtka_tel As String
    Public v_tvrtka_fax As String

    'fiskalizacija
    Public v_fisk_posl_prostor As String
    Public v_fisk_nap_uredaj As String
    Public v_fisk_slijednost As String
    Public v_fisk_pdv As String
    ''' <summary>
    ''' Both are created with each instance, so they are not Nothing unless a caller reassigns them.
    ''' </summary>
    Public v_master_Current_Obj As New cls_settings_master
    Public v_master_New_Obj As New cls_settings_master
End Class
