Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Prozor cekanja za poruke servisu fiskalizacije; posao tece u bw_main, prozor se zatvara s OK kad
''' zavrsi. ECHO: in_Object je cls_fis_ECHO. RACUN_SINGLE / NAPOJNICA_SINGLE: cls_main_RACUN (vec
''' spremljen). RACUN_LISTA: cls_preg_Racuni_FISK_NEPOTPISANI_List (naknadna dostava, racuni se
''' ucitavaju iz in_Database). NAPOJNICA_LISTA: cls_preg_Napojnice_FISK_NEPOTPISANI_List (napojnice
''' zadnja dva dana). Rezultat je var_ResultObject (isti objekt), greske su u Var_ErrorDescription
''' ("" kad je sve dostavljeno). Bez certifikata koristi se pubCertifikat; demo licenca ne salje nista.
''' </summary>
Public Class frm_Pub_WAIT_FISKALIZACIJA_RACUNI

    ''' <summary>
    ''' Host name passed to every service call, and shown in lbl_description until list progress
    ''' text replaces it.
    ''' </summary>
    Private var_HostName As String
    ''' <summary>
    ''' Passed unchanged to the invoice and tip calls; it is still Nothing when neither the argument
    ''' nor pubCertifikat supplies one.
    ''' </summary>
    Private var_Certifikat As X509Certificate2
    Private var_Type As Enum_WebService_Info
    Private var_Demo As Boolean
    Private var_Database As cls_db_DATABASE

    ''' <summary>
    ''' Public results are read by the caller after ShowDialog returns. The service calls receive
    ''' this same object, and any changes they make to it stay on it.
    ''' </summary>
    Public var_ResultObject As Object
    ''' <summary>
    ''' Besides the first delivery error this can hold "DEMO" or an exception message. An exception
    ''' in DoWork overwrites any earlier text.
    ''' </summary>
    Public Var_ErrorDescription As String = ""
    ''' <summary>
    ''' Neither count changes for list rows that are skipped, so var_Count_OK plus var_Count_ERROR
    ''' can be smaller than the number of rows.
    ''' </summary>
    Public var_Count_OK As Integer = 0
    Public var_Count_ERROR As Integer = 0
    ''' <summary>
    ''' Set to True only in bw_main_RunWorkerCompleted. Until then, FormClosing cancels every close
    ''' attempt.
    ''' </summary>
    Private FormCloseOK As Boolean = False

    Public Sub New(ByVal in_HostName As String, ByVal in_Certifikat As X509Certificate2, ByVal in_Type As Enum_WebService_Info,
                   ByVal in_Object As Object, ByVal in_Demo As Boolean, ByVal in_Database As cls_db_DATABASE)
        Try
            InitializeComponent()

            var_HostName = in_HostName
            var_Certifikat = in_Certifikat
            ' A certificate given as an argument wins; the shared pubCertifikat is used only when
            ' the argument is Nothing.
            If var_Certifikat Is Nothing AndAlso pubCertifikat IsNot Nothing Then var_Certifikat = pubCertifikat.v_certificate
            var_Type = in_Type
            var_ResultObject = in_Object
            var_Demo = in_Demo
            var_Database = in_Database

            Me.Text = str_frmPleaseWait_Caption
            lbl_main.Text = "FISKALIZACIJA U TIJEKU, PRIČEKAJTE TRENUTAK..."
            lbl_description.Text = var_HostName

            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            lbl_main.ForeColor = ObjSkin_FORMS.Form_ForeColor_Headline
            lbl_description.ForeColor = ObjSkin_FORMS.Form_ForeColor_Description
        Catch ex As Exception
            ' Any failure here is only logged, and construction carries on without the rest of the
            ' setup.
            mod_log_ErrorFileWrite("77096000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_WAIT_FISKALIZACIJA_RACUNI_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The work starts when the form loads. RunWorkerCompleted is raised back on this UI
            ' thread, which is what lets it set DialogResult.
            bw_main.RunWorkerAsync()
        Catch ex As Exception
            mod_log_ErrorFileWrite("77096001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modal form starts a close too, so this handler also blocks the
    ''' close button and Alt+F4 while the work is running.
    ''' </summary>
    Private Sub frm_Pub_WAIT_FISKALIZACIJA_RACUNI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Prozor se ne zatvara dok posao tece.
        If FormCloseOK = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so controls must not be touched directly here; progress goes
    ''' through Prikazi_Tekst instead.
    ''' </summary>
    Private Sub bw_main_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_main.DoWork
        Try
            ' Demo mode sends nothing and leaves both counts at 0. The caller sees only the "DEMO"
            ' text.
            If var_Demo Then
                Var_ErrorDescription = "DEMO"
                Exit Sub
            End If

            Select Case var_Type
                Case Enum_WebService_Info.ECHO
                    ' If in_Object is of another type, the cast throws. The Catch below then
                    ' counts it as one error.
                    Dim objEcho As cls_fis_ECHO = CType(var_ResultObject, cls_fis_ECHO)
                    mod_fiskalizacija_ECHO(var_HostName, objEcho)
                    ' Success means the service returned exactly the text that was sent; any other
                    ' reply is reported after the "ECHO: " prefix.
                    If objEcho.EchoResponse <> objEcho.EchoMessage Then Var_ErrorDescription = "ECHO: " & objEcho.EchoResponse

                Case Enum_WebService_Info.RACUN_SINGLE
                    Dim objRacun As cls_main_RACUN = CType(var_ResultObject, cls_main_RACUN)
                    mod_fiskalizacija_RACUN(var_HostName, var_Certifikat, objRacun, var_Database)
                    ' No invoice number is passed, so the stored error text is just the service
                    ' error.
                    Brojanje(objRacun.Fisk_greska)

                Case Enum_WebService_Info.NAPOJNICA_SINGLE
                    Dim objRacun As cls_main_RACUN = CType(var_ResultObject, cls_main_RACUN)
                    mod_fiskalizacija_NAPOJNICA(var_HostName, var_Certifikat, objRacun, var_Database)
                    Brojanje(objRacun.Fisk_Nap_greska)

                Case Enum_WebService_Info.RACUN_LISTA
                    Dim Lista As cls_preg_Racuni_FISK_NEPOTPISANI_List = CType(var_ResultObject, cls_preg_Racuni_FISK_NEPOTPISANI_List)
                    Dim i As Integer = 0
                    ' Progress shows the position and the total; for example, the third of 10 rows
                    ' displays "...: 3 / 10".
                    For Each dRow As DataRow In Lista.ListaRacuna_DTable.Rows
                        i += 1
                        Prikazi_Tekst(mod_LANGUAGE.str_UC_Admin_tool_man_FISK_DOSTAVA_NEPOTPISANIH_RACUNA & ": " & i & " / " & Lista.ListaRacuna_DTable.Rows.Count)
                        ' Each row supplies only rz_id_pk; the full invoice is reloaded from the
                        ' database before it is sent.
                        Dim objRacun As cls_main_RACUN = var_Database.DBase_Pregledi_Get_RACUN_BY_ID(mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Item("rz_id_pk")))
                        ' Samo racuni koji idu poreznoj upravi (FISKALIZACIJA_1) i jos nemaju JIR.
                        If objRacun Is Nothing OrElse objRacun.Fisk_fis_jir <> "" Then Continue For
                        ' Rows skipped by these two checks are counted neither as OK nor as ERROR.
                        If mod_fiskalizacija_IS_RACUN_FOR_FISKALIZACIJA(objRacun) <> Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 Then Continue For
                        ' Set before the call so that the invoice goes out marked as a late
                        ' delivery.
                        objRacun.Fisk_naknadna_dostava = True
                        mod_fiskalizacija_RACUN(var_HostName, var_Certifikat, objRacun, var_Database)
                        ' The invoice number is passed so the stored error reads "<number> -
                        ' <error>".
                        Brojanje(objRacun.Fisk_greska, objRacun.Racun_Full_Nr)
                    Next

                Case Enum_WebService_Info.NAPOJNICA_LISTA
                    Dim Lista As cls_preg_Napojnice_FISK_NEPOTPISANI_List = CType(var_ResultObject, cls_preg_Napojnice_FISK_NEPOTPISANI_List)
                    Dim i As Integer = 0
                    For Each dRow As DataRow In Lista.ListaRacuna_DTable_LAST_2_DANA.Rows
                        i += 1
                        Prikazi_Tekst(mod_LANGUAGE.str_UC_Admin_tool_man_FISK_DOSTAVA_NEPOTPISANIH_NAPOJNICA & ": " & i & " / " & Lista.ListaRacuna_DTable_LAST_2_DANA.Rows.Count)
                        Dim objRacun As cls_main_RACUN = var_Database.DBase_Pregledi_Get_RACUN_BY_ID(mod_convert_data_DB_To_APP_Get_INTEGER(dRow.Item("rz_id_pk")))
                        ' Tips that are already fiscalised are skipped and not counted.
                        If objRacun Is Nothing OrElse objRacun.Fisk_Nap_Fiskalizirano Then Continue For
                        objRacun.Fisk_Nap_NaknadnaDostava = True
                        mod_fiskalizacija_NAPOJNICA(var_HostName, var_Certifikat, objRacun, var_Database)
                        Brojanje(objRacun.Fisk_Nap_greska, objRacun.Racun_Full_Nr)
                    Next
            End Select
        Catch ex As Exception
            ' An exception stops the rest of a list, but the counts gathered up to that point are
            ' kept.
            var_Count_ERROR += 1
            Var_ErrorDescription = ex.Message
            mod_log_ErrorFileWrite("77096002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Broji dostavljene i nedostavljene; prva greska ostaje u Var_ErrorDescription.
    ''' </summary>
    Private Sub Brojanje(ByVal in_Greska As String, Optional ByVal in_Racun_Broj As String = "")
        ' In VB, a Nothing string compares equal to "", so a Nothing error also counts as
        ' delivered.
        If in_Greska = "" Then
            var_Count_OK += 1
        Else
            var_Count_ERROR += 1
            ' Only the first failure is recorded. If invoices 3 and 7 both fail, the text
            ' describes invoice 3 while var_Count_ERROR reaches 2.
            If Var_ErrorDescription = "" Then Var_ErrorDescription = If(in_Racun_Broj = "", in_Greska, in_Racun_Broj & " - " & in_Greska)
        End If
    End Sub

    Private Sub Prikazi_Tekst(ByVal in_Text As String)
        Try
            ' BeginInvoke queues the label update on the UI thread without waiting. Any exception
            ' is swallowed, so a progress update cannot stop the sending loop.
            Me.BeginInvoke(New Action(Of String)(Sub(t) lbl_description.Text = t), in_Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        ' The flag has to be set before DialogResult, because setting DialogResult starts the
        ' close that FormClosing would otherwise cancel.
        FormCloseOK = True
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
