Imports Infragistics.Win.UltraWinGrid
Imports BarcodeControl.Entity

Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

#Region "ZAKLJUCAK"
    ''' <summary>
    ''' Looks up the payment method for the cash category and hands it, with the current receipt, to
    ''' StartSelectedOption_ZAKLJUCAK_RACUNA. If no such method exists, it shows an error instead.
    ''' varConfig_ZAKLJUCAK_RACUNA_AKTIVNO is cleared on both the normal path and the Catch path, so
    ''' the flag is always False when this returns.
    ''' </summary>
    Public Sub StartSelectedOption_ZAKLJUCAK_RACUNA_GOTOVINA()
        Try

            Dim v_dr_Placanje_Main_Category As DataRow
            ' A Nothing result is taken to mean that no payment method of this category is
            ' defined.
            v_dr_Placanje_Main_Category = modDjelatnik_Get_NACIN_PLACANJA_By_MainCategory_ID(enum_PlacanjeCategory.GOTOVINA)

            If Not v_dr_Placanje_Main_Category Is Nothing Then

                'Popuniti strukturu nezavisnu od tipa artikla
                Pub_ZakljucakInfoObj.ResetAll()

                Pub_ZakljucakInfoObj.Predefined_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(v_dr_Placanje_Main_Category("np_id_pk"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(v_dr_Placanje_Main_Category("np_name"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Category_ID = mod_convert_data_DB_To_APP_Get_INTEGER(v_dr_Placanje_Main_Category("np_category_fk"))


                StartSelectedOption_ZAKLJUCAK_RACUNA(Me.v_Current_RACUN, Pub_ZakljucakInfoObj)

            Else

                Dim f As New BluePOSM.frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Nije definiran ni jednan način plaćanja kategorije GOTOVINA u Blue POS sustavu!",
                                           mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                f.ShowDialog()

            End If

            ' This line runs after the closing call returns or after the error dialog is
            ' dismissed. The Catch clears the flag too.
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

        Catch ex As Exception
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

            Dim f As New BluePOSM.frm_Pub_MESSAGEBOX(ex.Message,
                                           mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            f.ShowDialog()
            mod_log_ErrorFileWrite("2501119770068" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same as the cash path, but looks up the card category and shows a card-specific
    ''' message when that category is missing.
    ''' </summary>
    Public Sub StartSelectedOption_ZAKLJUCAK_RACUNA_KARTICE()

        Try

            Dim v_dr_Placanje_Main_Category As DataRow
            v_dr_Placanje_Main_Category = modDjelatnik_Get_NACIN_PLACANJA_By_MainCategory_ID(enum_PlacanjeCategory.KARTICA_DEBIT_CREDIT)

            If Not v_dr_Placanje_Main_Category Is Nothing Then

                'Popuniti strukturu nezavisnu od tipa artikla
                Pub_ZakljucakInfoObj.ResetAll()

                Pub_ZakljucakInfoObj.Predefined_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(v_dr_Placanje_Main_Category("np_id_pk"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(v_dr_Placanje_Main_Category("np_name"))
                Pub_ZakljucakInfoObj.Predefined_Placanje_Category_ID = mod_convert_data_DB_To_APP_Get_INTEGER(v_dr_Placanje_Main_Category("np_category_fk"))

                StartSelectedOption_ZAKLJUCAK_RACUNA(Me.v_Current_RACUN, Pub_ZakljucakInfoObj)

            Else

                Dim f As New BluePOSM.frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Nije definiran ni jednan način plaćanja kategorije KARTICA u Blue POS sustavu!",
                                           mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
                f.ShowDialog()

            End If

            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

        Catch ex As Exception
            varConfig_ZAKLJUCAK_RACUNA_AKTIVNO = False

            Dim f As New BluePOSM.frm_Pub_MESSAGEBOX(ex.Message,
                                           mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            f.ShowDialog()
            mod_log_ErrorFileWrite("2501119770068" & vbCrLf & ex.ToString)
        End Try

    End Sub

#End Region
    Private Sub lbl_napomena_Click(sender As Object, e As EventArgs) Handles lbl_napomena.Click

    End Sub

    ''' <summary>
    ''' Shared by three labels. It tries bold font sizes from MaxFontSize down to MinFontSize and
    ''' measures the text wrapped at the label width. It stops at the first size whose measured
    ''' height is below the label height. For example, with a label height of 40, a size measuring
    ''' 48 is skipped and the next one measuring 38 is kept. If no size fits, MinFontSize stays on
    ''' the label.
    ''' </summary>
    Private Sub lbl_napomena_TextChanged(sender As Object, e As EventArgs) Handles lbl_popust.TextChanged, lbl_napomena.TextChanged, lbl_licence_expire.TextChanged
        Dim label = CType(sender, Infragistics.Win.Misc.UltraLabel)
        Dim linesFilled As Integer
        Dim charsFitted As Integer
        Dim y As String


        Dim sf = New StringFormat()
        Dim sizef As SizeF
        Dim g = label.CreateGraphics()
        Dim madeFont As Font = Nothing
        For f As Integer = MaxFontSize To MinFontSize Step -1

            Dim newFont = New Font(label.Font.FontFamily, f, FontStyle.Bold)
            label.Font = newFont
            ' Each font this loop replaces is disposed once the new one is on the label. The last
            ' font created stays in use.
            If madeFont IsNot Nothing Then madeFont.Dispose()
            madeFont = newFont
            ' The tall layout box lets the text wrap on the label width, so the measured height
            ' reflects the wrapped lines.
            Dim layoutSize = New SizeF(label.Width, 1000)

            sf.Trimming = StringTrimming.Character

            sizef = g.MeasureString(label.Text, label.Font, layoutSize, sf,
                                 charsFitted, linesFilled)

            y = label.Text.Substring(0, charsFitted)

            ' The comparison is strict, so a measured height equal to the label height still moves
            ' on to a smaller size.
            If label.Height > sizef.Height Then
                Exit For
            End If
        Next
        g.Dispose()

        ' The layout is re-run after the font change, because the label's text size may now
        ' differ.
        Panel_Main_Resize(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Pins the button panel to the right edge at full height. Both grids are placed at the
    ''' top-left and fill the remaining width and full height, so they occupy the same area. Any
    ''' exception during layout is swallowed.
    ''' </summary>
    Private Sub UltraPanel_Grid_Resize(sender As Object, e As EventArgs) Handles UltraPanel_Grid.Resize
        Try
            Me.UltraPanel_Buttons_Vetrical.Height = Me.UltraPanel_Grid.Height
            Me.UltraPanel_Buttons_Vetrical.Location = New Point(Me.UltraPanel_Grid.Width - Me.UltraPanel_Buttons_Vetrical.Width, 0)

            Me.UltraGrid_Main_1.Location = New Point(0, 0)
            Me.UltraGrid_Main_1.Width = Me.UltraPanel_Grid.Width - Me.UltraPanel_Buttons_Vetrical.Width
            Me.UltraGrid_Main_1.Height = Me.UltraPanel_Grid.Height


            Me.UltraGrid_Main_2.Location = New Point(0, 0)
            Me.UltraGrid_Main_2.Width = Me.UltraPanel_Grid.Width - Me.UltraPanel_Buttons_Vetrical.Width
            Me.UltraGrid_Main_2.Height = Me.UltraPanel_Grid.Height

        Catch ex As Exception

        End Try

    End Sub


End Class
