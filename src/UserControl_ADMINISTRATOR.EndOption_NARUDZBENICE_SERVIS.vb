' Each handler here reads a result from Param_Output, casts it to the type it expects and shows it
' in a modal form. For purchase orders, the list form's DialogResult chooses the next step. Retry
' opens new order entry. Ignore turns the selected order into a receipt, stores it and opens
' receipt entry. Every handler rethrows failures as a new exception tagged with a numeric code and
' the original message.
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_varGLOBAL
Imports BluePOSM.vrstaArtikla
Imports BluePOSM.mod_DATABASE
Imports BluePOSM.mod_POSM
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_CONVERT_TEXT
Imports BluePOSM.mod_PRINTING
Imports BluePOSM.mod_EXPORTING
Imports BluePOSM.mod_OBJECT_TO_OBJECT
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_PRIPREMA_PODATAKA_ZA_FAKTURIRANJE
Imports BluePOSM.mod_PAYMENTS_FUNCTIONS
Imports BluePOSM.mod_FISKALNA_TRAKA
Imports BluePOSM.mod_PUBLIC_FUNCTIONS

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl


#Region "Others"

#End Region

#Region "SKLADISTE_NARUDZBENICE"


    Public Sub EndOption_SKLADISTE_NARUDZBENICE_UPIS()
        Try
            'CHANGE FormMode ... 
            Dim obj_SEL As cls_sklad_NARUDZBENICA_Item = Me.Param_Output


            ' A Date that was never set has year 1, so such an order gets today's date at
            ' midnight. For example, 1/1/0001 becomes today with the time part dropped.
            If obj_SEL.Nadnevak.Year = 1 Then obj_SEL.Nadnevak = New Date(Now.Year, Now.Month, Now.Day)

            Dim frm_Item As New frm_Skladiste_NARUDZBENICA_Item

            ' The item form opens in view/edit mode whether or not the date was just filled in.
            frm_Item.enum_FormMode = Enum_DialogMode.VIEW_EDIT

            frm_Item.SetData(obj_SEL)

            frm_Item.ShowDialog()


        Catch ex As Exception
            ' The new exception keeps the caught exception's inner exception, not the caught
            ' exception itself.
            Throw New Exception("Throw...5345350062" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub EndOption_SKLADISTE_NARUDZBENICE()
        Try
            Dim obj_SEL As cls_sklad_NARUDZBENICA_List = Me.Param_Output

            Dim frm As New frm_Skladiste_NARUDZBENICA_List
            frm.SetData(obj_SEL)
            frm.ShowDialog()

            ' Retry starts entry of a new order. Ignore builds a receipt from the order. Any other
            ' result closes without further action.
            If frm.DialogResult = Windows.Forms.DialogResult.Retry Then
                StartOption_SKLADISTE_NARUDZBENICE_UPIS()
            ElseIf frm.DialogResult = Windows.Forms.DialogResult.Ignore Then
                ' The receipt is built from the selected order together with the form's unposted
                ' receipt object, despite the variable name.
                Dim NarudzbenicaObj As cls_sklad_PRIMKA_Item = mod_object_to_object_Get_PRIMKA_From_NARUDZBENICA(frm.SelNarudzbenica, frm.NeproknjizenaPrimkaObj)

                ' The receipt is inserted before receipt entry starts, so that step runs after the
                ' record is stored.
                var_DatabaseObject.DBase_Skladiste_Insert_PRIMKA(NarudzbenicaObj)
                StartOption_SKLADISTE_PRIMKE_UPIS()
            End If

        Catch ex As Exception
            Throw New Exception("Throw...55880063" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SERVIS_PODESAVANJE_ID_KASE"
    Public Sub EndOption_SERVIS_PODESAVANJE_ID_KASE()
        Try
            Dim dt As DataTable = Me.Param_Output
            Dim frm As New frm_Service_Pod_Dod_KASA_List
            ' The form gets the cash register configuration along with the table.
            frm.SetData(dt, varConfig_KASA_INFO)

            frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...322532" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region


#Region "SERVIS_LOG"


    Public Sub EndOption_SERVIS_LOG()
        Try
            Dim obj_List As cls_ser_POVIJEST_AKTIVNOSTI_List = Me.Param_Output

            Dim frm As New frm_Service_Info_POVIJEST_AKTIVNOSTI
            frm.SetData(obj_List)
            frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...23045002" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "SERVIS_ADMINISTRATORI"


    Public Sub EndOption_SERVIS_ADMINISTRATORI()
        Try
            Dim dt As DataTable = Me.Param_Output

            ' The masked copies go into new columns, so the original password and RF ID columns
            ' stay in the table unchanged.
            dt.Columns.Add("adm_password_stars", Type.GetType("System.String"))
            dt.Columns.Add("adm_rf_id_stars", Type.GetType("System.String"))

            '---render password 
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Each value is converted from its database form to text first, then replaced by
                ' its star-masked version.
                dt.Rows(i)("adm_password_stars") = mod_public_Get_StarsPasswordString(mod_convert_data_DB_To_APP_Get_TEXT(dt.Rows(i)("adm_password")))
                dt.Rows(i)("adm_rf_id_stars") = mod_public_Get_StarsPasswordString(mod_convert_data_DB_To_APP_Get_TEXT(dt.Rows(i)("adm_rf_id")))
            Next

            Dim frm As New frm_Service_Info_ADMIN_List
            frm.FillGridWithData(dt)
            frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...233445002" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

#Region "EXTERNAL_IZVJESTAJI_KARTICE_M2PAY"

    Public Sub EndOption_SERVIS_EXTERNAL_IZVJESTAJI_KARTICE_M2PAY()
        Try
            Dim obj_List As cls_M2PAY_TRANSAKCIJE_List = Me.Param_Output
            Dim frm As New Frm_Custom_M2PAY_Transakcije_List

            ' The M2Pay transaction list is passed to the form as is, with no filtering or
            ' conversion here.
            frm.SetData(obj_List)

            frm.ShowDialog()
        Catch ex As Exception
            Throw New Exception("Throw...23786782" & vbNewLine & ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class
