' Opens the report viewers that run after a report option has finished, one public method per
' report, all on a partial UserControl_ADMINISTRATOR. Most methods take the prepared report object
' from the shared Param_Output (and sometimes Param_Output_2), hand it to a report form through
' SetData, show that form modally and dispose of it. The sold-articles daily viewer can also
' insert a stock receipt and then start the receipt entry option when its form closes with Ignore.
' The last three methods build their own request from Param_Input_1 and Param_Input_2, run the
' query behind a progress wait form, and then show either the result form or an error box.
Imports System.Data.Odbc
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LANGUAGE
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class UserControl_ADMINISTRATOR
    Inherits UserControl


#Region "IZVJESCE_FINANCIJSKO"


    ''' <summary>
    ''' Shows the daily basic financial report; the report object must already be stored in
    ''' Param_Output before this is called.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_OSNOVNO()
        Try
            ' Assigning the shared Param_Output to a typed local converts it at run time, so an
            ' object of another type throws here and ends up in the catch below.
            Dim os As cls_izvj_Fin_OSNOVNO = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_OSNOVNO
            fin_osnovno.SetData_FINANC_OSNOVNO(os)
            fin_osnovno.ShowDialog()
            ' A form shown with ShowDialog is only hidden when closed, not disposed, so each
            ' viewer is disposed explicitly once the dialog returns.
            fin_osnovno.Dispose()
        Catch ex As Exception
            ' Callers get a new Exception whose message is the tag, a line break and the caught
            ' message; its InnerException is the caught exception's own inner exception, not the
            ' caught exception itself.
            Throw New Exception("Throw...55886120" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Per-employee daily report, shown in the shared detail form through its per-employee setter;
    ''' the other detail reports reuse this same form with a different setter.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA()
        Try
            Dim os As cls_izvj_Fin_DJELATNICI = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_DJELATNICIMA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886121" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Employee-by-payment report needs two inputs: the per-employee payment data in Param_Output
    ''' and the list of payment types in Param_Output_2.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_DJELATNICIMA_PLACANJA()
        Try
            Dim os As cls_izvj_Fin_DJELATNICI_PLACANJA = Param_Output
            ' Param_Output_2 is read and converted the same way as Param_Output, so both shared
            ' slots must hold the expected types before the call.
            Dim os_vrste As cls_izvj_Fin_VRSTE_PLACANJA = Param_Output_2
            Dim fin_osnovno As New frm_Izvj_Fin_DJELATNICI_PLACANJA
            ' Both objects go to SetData together, so the form receives the payment type list in
            ' the same call as the employee data.
            fin_osnovno.SetData(os, os_vrste)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...329700003" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily report by article group, shown in the shared detail form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_GRUPAMA_ARTIKALA()
        Try
            Dim os As cls_izvj_Fin_GRUPE_ARTIKALA = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_GRUPAMA_ARTIKALA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886123" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily report by article category with taxes, shown through the category/tax setter of the
    ''' detail form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KATEGORIJAMA_ARTIKALA()
        Try
            Dim os As cls_izvj_Fin_KATEGORIJE_POREZI = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_KATEGORIJAMA_POREZI(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...67226123" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily report by payment type; the same payment type object type is used as the second input
    ''' of the employee and register payment reports.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA()
        Try
            Dim os As cls_izvj_Fin_VRSTE_PLACANJA = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_VRSTAMA_PLACANJA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886124" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily report by payment type split by tax, shown in the detail form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_VRSTAMA_PLACANJA_POREZI()
        Try
            Dim os As cls_izvj_Fin_VRSTE_PLACANJA_POREZI = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_VRSTAMA_PLACANJA_POREZI(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...500090424" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily report by cash register, shown in the detail form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA()
        Try
            Dim os As cls_izvj_Fin_KASE = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_KASAMA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...53454405" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Register-by-payment report, built like the employee-by-payment one: register data from
    ''' Param_Output and payment types from Param_Output_2.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_DNEVNO_PO_KASAMA_PLACANJA()
        Try
            Dim os As cls_izvj_Fin_KASE_PLACANJA = Param_Output
            ' Must be the payment type list; the form gets it together with the register data in
            ' one SetData call.
            Dim os_vrste_placanja As cls_izvj_Fin_VRSTE_PLACANJA = Param_Output_2
            Dim fin_osnovno As New frm_Izvj_Fin_KASE_PLACANJA
            fin_osnovno.SetData(os, os_vrste_placanja)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...555654655" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Period basic report runs the same code as the daily one, so any difference between day and
    ''' period lies only in the object already placed in Param_Output.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_OSNOVNO()
        Try
            Dim os As cls_izvj_Fin_OSNOVNO = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_OSNOVNO
            fin_osnovno.SetData_FINANC_OSNOVNO(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886127" & vbCrLf & ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Period per-employee report; the code matches the daily version and relies on Param_Output
    ''' for the period data.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA()
        Try
            Dim os As cls_izvj_Fin_DJELATNICI = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_DJELATNICIMA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886128" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period employee-by-payment report, again reading both Param_Output and Param_Output_2.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_DJELATNICIMA_PLACANJA()
        Try
            Dim os As cls_izvj_Fin_DJELATNICI_PLACANJA = Param_Output
            Dim os_vrste As cls_izvj_Fin_VRSTE_PLACANJA = Param_Output_2
            Dim fin_osnovno As New frm_Izvj_Fin_DJELATNICI_PLACANJA
            fin_osnovno.SetData(os, os_vrste)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...329700004" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period report by article group, same form and setter as the daily version.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_GRUPAMA_ARTIKALA()
        Try
            Dim os As cls_izvj_Fin_GRUPE_ARTIKALA = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_GRUPAMA_ARTIKALA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886130" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period report by article category with taxes.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KATEGORIJAMA_ARTIKALA()
        Try
            Dim os As cls_izvj_Fin_KATEGORIJE_POREZI = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_KATEGORIJAMA_POREZI(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55843530" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period report by payment type.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA()
        Try
            Dim os As cls_izvj_Fin_VRSTE_PLACANJA = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_VRSTAMA_PLACANJA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886131" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period report by payment type split by tax.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_VRSTAMA_PLACANJA_POREZI()
        Try
            Dim os As cls_izvj_Fin_VRSTE_PLACANJA_POREZI = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_VRSTAMA_PLACANJA_POREZI(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...511390424" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period report by cash register.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA()
        Try
            Dim os As cls_izvj_Fin_KASE = Param_Output
            Dim fin_osnovno As New frm_Izvj_Fin_DETALJNO
            fin_osnovno.SetData_FINANC_PO_KASAMA(os)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886132" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period register-by-payment report with payment types from Param_Output_2.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_FINANCIJSKO_PERIOD_PO_KASAMA_PLACANJA()
        Try
            Dim os As cls_izvj_Fin_KASE_PLACANJA = Param_Output
            Dim os_vrste_placanja As cls_izvj_Fin_VRSTE_PLACANJA = Param_Output_2
            Dim fin_osnovno As New frm_Izvj_Fin_KASE_PLACANJA
            fin_osnovno.SetData(os, os_vrste_placanja)
            fin_osnovno.ShowDialog()
            fin_osnovno.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55886132" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "IZVJESCE_MATERIJALNO"


    ''' <summary>
    ''' Daily sold-articles report; unlike the period version, it checks how the form was closed and
    ''' can turn that result into a stock receipt.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = Param_Output

            ' The form is kept in a local variable rather than disposed right after ShowDialog,
            ' because its DialogResult and receipt object are read after the dialog closes.
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Osnovno
            frm.SetData(os)
            frm.ShowDialog()

            ' Ignore is the only result that triggers the receipt work; any other way of closing
            ' just disposes the form.
            If (frm.DialogResult) = Windows.Forms.DialogResult.Ignore Then
                ' Receipt object supplied by the report form after it closes with Ignore.
                Dim primka_nedostaje As cls_sklad_PRIMKA_Item = frm.NeproknjizenaPrimkaObj

                ' The insert record is built from both the report data and the form's receipt
                ' object by the shared object-conversion module.
                Dim primka_insert As cls_sklad_PRIMKA_Item = mod_OBJECT_TO_OBJECT.mod_object_to_object_Get_PRIMKA_From_PRODANI_ARTIKLI(os, primka_nedostaje)
                ' The receipt is written to the database before the receipt entry option starts;
                ' if the insert throws, the option is not started and the catch wraps the error.
                var_DatabaseObject.DBase_Skladiste_Insert_PRIMKA(primka_insert)

                ' Opens the stock receipt entry option after the insert.
                StartOption_SKLADISTE_PRIMKE_UPIS()
            End If
            ' Disposed only after its result and receipt object have been read.
            frm.Dispose()

        Catch ex As Exception
            Throw New Exception("Throw...6546363469" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily special report, shown in the special-list viewer.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_DNEVNO_POSEBNO_IZVJESCE()
        Try
            Dim os As cls_izvj_Mat_POSEBNO = Param_Output

            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Special_List
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            Throw New Exception("Throw...55880033" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily sold articles by group (plural), which uses a different data class and form from the
    ''' single-group report below.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPAMA()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama = Param_Output

            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Po_Grupama
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            Throw New Exception("Throw...55880674" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily sold articles for a single group.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_GRUPI()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi = Param_Output

            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Po_Grupi
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            Throw New Exception("Throw...55883429" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily sold articles by VAT group.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_DNEVNO_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama = Param_Output
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55883429" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period sold-articles report uses the same form as the daily one but ignores its
    ''' DialogResult, so closing with Ignore here creates no receipt.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = Param_Output
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Osnovno
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55880030" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period special report, same viewer as the daily special report.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_PERIOD_POSEBNO_IZVJESCE()
        Try
            Dim os As cls_izvj_Mat_POSEBNO = Param_Output
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Special_List
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55880034" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period sold articles by group (plural).
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPAMA()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama = Param_Output
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Po_Grupama
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...558805463" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period sold articles for a single group.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_GRUPI()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi = Param_Output
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Po_Grupi
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55885530" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Period sold articles by VAT group.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_MATERIJALNO_PERIOD_PRODANI_ARTIKLI_PO_PDV_GRUPAMA()
        Try
            Dim os As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama = Param_Output
            Dim frm As New frm_Izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
            frm.SetData(os)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55885530" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "IZVJESCE_KNJIGA_RACUNA"


    ''' <summary>
    ''' Incoming invoice book; the prepared book object comes from Param_Output.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_KNJIGA_ULAZNIH_RACUNA()
        Try
            Dim oSITEMS As cls_izvj_Knjiga_RACUNI_ULAZNI = Param_Output
            Dim FORM As New frm_Izvj_Knjiga_RACUNI_ULAZNI
            FORM.SetData(oSITEMS)
            FORM.ShowDialog()
            FORM.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55880035" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Outgoing invoice book, built the same way with its own data class and form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_KNJIGA_IZLAZNIH_RACUNA()
        Try
            Dim oSITEMS As cls_izvj_Knjiga_RACUNI_IZLAZNI = Param_Output
            Dim FORM As New frm_Izvj_Knjiga_RACUNI_IZLAZNI
            FORM.SetData(oSITEMS)
            FORM.ShowDialog()
            FORM.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55880037" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

#Region "IZVJESCE_RESTORAN"


    ''' <summary>
    ''' Top-list of articles reads the same sold-articles data class as the material reports and
    ''' shows it in a separate top-list form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_TOP_LISTA_ARTIKALA()
        Try
            Dim oSITEMS As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno = Param_Output

            Dim FORM As New frm_Izvj_Rest_PRODAJA_TOP_LISTA_ARTIKALA
            FORM.SetData(oSITEMS)
            FORM.ShowDialog()
            FORM.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55880058" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Sales by hour report.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_PRODAJA_PO_SATIMA()
        Try
            Dim os As cls_izvj_Rest_PRODAJA_PO_SATIMA = Param_Output

            Dim FORM As New frm_Izvj_Rest_PRODAJA_PO_SATIMA
            FORM.SetData(os)
            FORM.ShowDialog()
            FORM.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...4546267677" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Sales of an article by day.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_PRODAJA_ARTIKLA_PO_DANIMA()
        Try
            Dim os As cls_izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA = Param_Output

            Dim FORM As New frm_Izvj_Rest_PRODAJA_ARTIKLA_PO_DANIMA
            FORM.SetData(os)
            FORM.ShowDialog()
            FORM.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55880058" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region



    ''' <summary>
    ''' Unlike the methods above, this one runs its own query: it builds the request from
    ''' Param_Input_1 and Param_Input_2 and fetches the data through a wait form.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_OSNOVNO()
        Try
            ' The same object serves as request and, after the query, as the type of the result
            ' read back from the wait form.
            Dim os As New cls_izvj_List_DNEVNI_PROMETI_Osnovno
            os.Selected_Day_Start = Param_Input_1
            os.Selected_Day_End = Param_Input_2

            ' The wait form receives the query kind, the database object, the message to show and
            ' the request object, and runs the query while showing progress.
            Dim wait As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA, var_DatabaseObject, str_UC_Admin_WaitMsg_KNJIGA_DNEVNIH_PROMETA, os)
            wait.ShowDialog()

            ' An empty error description is taken as success; VB string equality also treats
            ' Nothing as equal to "", so an unset description counts as success too.
            If (wait.Var_ErrorDescription = "") Then
                ' The result comes back untyped from v_ResultObj and is converted here, so the
                ' query kind passed above must produce this class.
                Dim promet As cls_izvj_List_DNEVNI_PROMETI_Osnovno = wait.v_ResultObj

                Dim FORM As New frm_Izvj_List_DNEVNI_PROMETI_Osnovno
                FORM.SetData(promet)
                FORM.ShowDialog()
                FORM.Dispose()

            Else
                ' On failure no report form is created; the error text from the wait form is shown
                ' in the error message box instead.
                Dim msg As New frm_Pub_MESSAGEBOX(wait.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                msg.ShowDialog()
                msg.Dispose()

            End If
            ' The wait form is disposed on both branches, after its error text and result have
            ' been read.
            wait.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55887639" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Daily turnover by day split by tax, using the same request, wait and result flow as the
    ''' basic version with its own query kind and wait message.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_POREZIMA()
        Try
            Dim os As New cls_izvj_List_DNEVNI_PROMETI_Porezi
            os.Selected_Day_Start = Param_Input_1
            os.Selected_Day_End = Param_Input_2

            Dim wait As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA_PO_POREZIMA, var_DatabaseObject, str_UC_Admin_WaitMsg_DNEVNI_PROMETI_PO_DANIMA_PO_POREZIMA, os)
            wait.ShowDialog()

            If (wait.Var_ErrorDescription = "") Then
                Dim promet As cls_izvj_List_DNEVNI_PROMETI_Porezi = wait.v_ResultObj

                Dim FORM As New frm_Izvj_List_DNEVNI_PROMETI_Porezi
                FORM.SetData(promet)
                FORM.ShowDialog()
                FORM.Dispose()

            Else
                Dim msg As New frm_Pub_MESSAGEBOX(wait.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                msg.ShowDialog()
                msg.Dispose()

            End If
            wait.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55887739" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Daily turnover by day split by payment type, using the same flow with one extra repaint step
    ''' after the wait form closes.
    ''' </summary>
    Public Sub EndOption_IZVJESCE_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA()
        Try
            Dim os As New cls_izvj_List_DNEVNI_PROMETI_Placanja
            os.Selected_Day_Start = Param_Input_1
            os.Selected_Day_End = Param_Input_2

            Dim wait As New frm_Pub_WAIT_BW_PROGRESS(Enum_DB_Wait_With_Progress.DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA, var_DatabaseObject, str_UC_Admin_WaitMsg_DNEVNI_PROMETI_PO_DANIMA_PO_PLACANJIMA, os)
            wait.ShowDialog()

            ' Repaints this control and processes pending window messages, so the area behind the
            ' closed wait form is redrawn before the next dialog opens.
            Me.Refresh()
            Application.DoEvents()

            If (wait.Var_ErrorDescription = "") Then
                Dim promet As cls_izvj_List_DNEVNI_PROMETI_Placanja = wait.v_ResultObj

                Dim FORM As New frm_Izvj_List_DNEVNI_PROMETI_Placanja
                FORM.SetData(promet)
                FORM.ShowDialog()
                FORM.Dispose()

            Else
                Dim msg As New frm_Pub_MESSAGEBOX(wait.Var_ErrorDescription, Enum_MessageBox.MSG_ERROR)
                msg.ShowDialog()
                msg.Dispose()

            End If
            wait.Dispose()
        Catch ex As Exception
            Throw New Exception("Throw...55887839" & vbCrLf & ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
