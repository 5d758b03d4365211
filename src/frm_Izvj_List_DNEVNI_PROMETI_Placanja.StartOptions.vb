' Touch-screen button handlers for a report form that shows daily turnover by payment type in a
' grid and a chart. One shared click handler routes each button by its name to a StartOption
' routine. Grid routines toggle column headers and row expansion. Chart routines cycle the view
' modes held in enum_FrmListView and enum_ChartDisplay, or change the X-axis ScrollScale zoom and
' scroll. Two resize handlers share the panel size equally among the buttons, with
' var_RazmakIzmedjuBotuna as the gap between them. StartOption_TISAK asks for an output type and
' dispatches to POS, A4, PDF, Excel or email output, each fed var_CurrentObj under the same print
' index.
Imports System.Drawing.Printing

Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc


Imports Infragistics.Documents.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class frm_Izvj_List_DNEVNI_PROMETI_Placanja
    Inherits System.Windows.Forms.Form


#Region "TOUCH_FORMATTING"

    ''' <summary>
    ''' One handler serves all thirteen listed buttons and chooses the action by the button's Name
    ''' string. A button renamed in the designer therefore still fires this handler but matches no
    ''' Case and silently does nothing. A sender that is not an UltraButton makes DirectCast throw,
    ''' and the error is only logged.
    ''' </summary>
    Private Sub UltraButton_Graf_AllButtons_Click(sender As System.Object,
                                                  e As System.EventArgs) Handles UltraButton_Graf.Click,
                                                                                 UltraButton_PrikazZaglavlja.Click,
                                                                                 UltraButton_Graf_Text.Click,
                                                                                 UltraButton_CurItem.Click,
                                                                                 UltraButton_Graf_RightAll.Click,
                                                                                 UltraButton_Graf_Minus.Click,
                                                                                 UltraButton_Graf_LeftAll.Click,
                                                                                 UltraButton_Minus.Click,
                                                                                 UltraButton_Graf_Left.Click,
                                                                                 UltraButton_Graf_Right.Click,
                                                                                 UltraButton_Graf_Plus.Click,
                                                                                 UltraButton_Plus.Click,
                                                                                 UltraButton_Graf_All.Click


        Try

            Dim p_Button As UltraButton
            p_Button = DirectCast(sender, UltraButton)
            Select Case p_Button.Name

                Case "UltraButton_Minus"
                    StartOption_COLLAPSE_ALL()

                Case "UltraButton_Plus"
                    StartOption_EXPAND_ALL()

                Case "UltraButton_PrikazZaglavlja"
                    StartOption_SHOW_HEADERS()

                Case "UltraButton_CurItem"
                    StartOption_ENTER()

                Case "UltraButton_Graf" 'Gumb za Graf
                    StartOption_Graf()

                Case "UltraButton_Graf_Text" 'Gumb za Text kod iscrtavanje grafa
                    StartOption_Graf_TEXT()

                Case "UltraButton_Graf_All"
                    'Za prikaz grafa u originalnoj mjeri
                    StartOption_Graf_ALL()

                Case "UltraButton_Graf_Plus"
                    'Za vecu liniju grafa
                    StartOption_Graf_PLUS()


                Case "UltraButton_Graf_Minus"
                    StartOption_Graf_MINUS()

                Case "UltraButton_Graf_Left"
                    StartOption_Graf_LEFT()

                Case "UltraButton_Graf_LeftAll"
                    StartOption_Graf_LEFT_ALL()


                Case "UltraButton_Graf_Right"
                    StartOption_Graf_RIGHT()


                Case "UltraButton_Graf_RightAll"
                    StartOption_Graf_RIGHT_ALL()

            End Select

        Catch ex As Exception
            ' Every routine in this file logs under its own numeric code, so a log entry
            ' identifies which routine failed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400412" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only band 0's state is read. Band 1 is then forced to the same value, so the two bands
    ''' always end up matching even if they differed before.
    ''' </summary>
    Sub StartOption_SHOW_HEADERS()
        Try
            'Ova procedura pokrece opciju da se sakriva  zaglavlje GRID-a

            If UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True Then
                UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = False
                ' This line assumes the grid has a second band. Without one, band 0 has already
                ' been switched when this throws, and the exception is only logged.
                UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = False
            Else
                UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
                UltraGrid_Main.DisplayLayout.Bands(1).ColHeadersVisible = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400413" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles expansion of the active row only, and does nothing when no row is active. IsExpanded
    ''' gives the current state, and the opposite is written to Expanded.
    ''' </summary>
    Sub StartOption_ENTER()
        Try

            If UltraGrid_Main.ActiveRow Is Nothing = False Then

                If UltraGrid_Main.ActiveRow.IsExpanded = True Then
                    UltraGrid_Main.ActiveRow.Expanded = False
                Else
                    UltraGrid_Main.ActiveRow.Expanded = True
                End If

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400414" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub StartOption_EXPAND_ALL()
        Try

            ' The whole expand operation is delegated to the shared grid module, which acts on
            ' UltraGrid_Main.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_ExpandAll(UltraGrid_Main)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400415" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub StartOption_COLLAPSE_ALL()
        Try

            ' The counterpart to StartOption_EXPAND_ALL, also delegated to the shared grid module.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_CollapseAll(UltraGrid_Main)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400416" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Cycles the layout LIST_FULL_SCREEN → LIST_AND_GRAPH → GRAPH_FULL_SCREEN → LIST_FULL_SCREEN.
    ''' Any value not handled by the first two branches also falls back to LIST_FULL_SCREEN.
    ''' </summary>
    Sub StartOption_Graf()
        Try

            If enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN Then
                enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH
            ElseIf enum_FrmListView = Enum_FormListView.LIST_AND_GRAPH Then
                enum_FrmListView = Enum_FormListView.GRAPH_FULL_SCREEN
            Else
                enum_FrmListView = Enum_FormListView.LIST_FULL_SCREEN
            End If

            ' The field must be updated before this call, because DisplayGraphAndList is handed no
            ' argument and is called only after the new mode is stored.
            DisplayGraphAndList()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400417" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Cycles the chart labels NO_LABEL → CHART_TEXT → CHART_AND_ASIX_TEXT → ASIX_TEXT → NO_LABEL,
    ''' with any other value resetting to NO_LABEL. The stored mode is then applied to
    ''' UltraChart_Main.
    ''' </summary>
    Sub StartOption_Graf_TEXT()
        Try

            If enum_ChartDisplay = Enum_ChartView.NO_LABEL Then
                enum_ChartDisplay = Enum_ChartView.CHART_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_TEXT Then
                enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT
            ElseIf enum_ChartDisplay = Enum_ChartView.CHART_AND_ASIX_TEXT Then
                enum_ChartDisplay = Enum_ChartView.ASIX_TEXT
            Else
                enum_ChartDisplay = Enum_ChartView.NO_LABEL
            End If

            SET_GUI_FORMS_ULTRACHART_LINE_VIEW(UltraChart_Main, enum_ChartDisplay)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400418" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Resets both axes to Scale 1 and Scroll 0, so the whole range is shown from its start. The
    ''' zoom and pan buttons change only the X axis, so only this routine touches Y.
    ''' </summary>
    Sub StartOption_Graf_ALL()
        Try

            'Za prikaz grafa u originalnoj mjeri
            UltraChart_Main.Axis.X.ScrollScale.Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0
            UltraChart_Main.Axis.Y.ScrollScale.Scale = 1
            UltraChart_Main.Axis.Y.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400419" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub StartOption_Graf_PLUS()
        Try

            ' Zooming in shrinks Scale by a tenth of its current value, so the steps are
            ' geometric. For example, 1 becomes 0.9, then 0.81, then 0.729.
            Dim p_Step As Double = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim p_Scale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale - p_Step
            ' The floor keeps Scale positive however many times the button is pressed.
            If p_Scale < 0.0001 Then p_Scale = 0.0001
            UltraChart_Main.Axis.X.ScrollScale.Scale = p_Scale


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400420" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub StartOption_Graf_MINUS()
        Try
            'Za manji graf
            Dim p_Step As Double = UltraChart_Main.Axis.X.ScrollScale.Scale / 10
            Dim p_Scale As Double = UltraChart_Main.Axis.X.ScrollScale.Scale + p_Step
            If p_Scale > 1.0 Then p_Scale = 1
            UltraChart_Main.Axis.X.ScrollScale.Scale = p_Scale


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400421" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_Graf_LEFT()
        Try
            'Pomak prema lijevo za trecinu ekrana
            Dim p_Step As Double = UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim p_Scroll As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll

            Dim p_Scroll2 As Double = p_Scroll - p_Step / 3
            ' The floor is 0.0001 rather than 0, so repeated LEFT presses stop just short of the
            ' start. Only LEFT_ALL sets Scroll to exactly 0.
            If p_Scroll2 < 0.0001 Then p_Scroll2 = 0.0001

            UltraChart_Main.Axis.X.ScrollScale.Scroll = p_Scroll2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400422" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_Graf_LEFT_ALL()
        Try
            ' Jumps to the beginning of the X axis while keeping the current zoom.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400423" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_Graf_RIGHT()
        Try
            'Pomak prema desno za trecinu ekrana
            Dim p_Step As Double = UltraChart_Main.Axis.X.ScrollScale.Scale
            Dim p_Scroll As Double = UltraChart_Main.Axis.X.ScrollScale.Scroll

            ' This mirrors LEFT. For example, Scale 0.3 and Scroll 0.95 give 1.05, which the cap
            ' clamps to 1.
            Dim p_Scroll2 As Double = p_Scroll + p_Step / 3
            If p_Scroll2 > 1 Then p_Scroll2 = 1

            UltraChart_Main.Axis.X.ScrollScale.Scroll = p_Scroll2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400424" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_Graf_RIGHT_ALL()
        Try
            ' Jumps to the end of the X axis while keeping the current zoom.
            UltraChart_Main.Axis.X.ScrollScale.Scroll = 1

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400425" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Stacks the four paging buttons vertically so that they fill the panel height with three
    ''' gaps. Only Height and Y are changed, and each button keeps its X.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As System.Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try
            Dim p_NumRows As Integer = 4
            Dim p_Height As Integer = Panel_Buttons_UpDown.Height
            ' p_width holds the common button height. For example, a height of 430 with a gap of
            ' 10 gives (430 − 30) / 4 = 100. CInt rounds the result, so the stack can end a pixel
            ' short of or past the panel bottom.
            Dim p_width As Integer = CInt((p_Height - ((p_NumRows - 1) * var_RazmakIzmedjuBotuna)) / p_NumRows)


            With UltraButton_page_up
                .Height = p_width

            End With

            With UltraButton_up
                .Height = p_width

            End With

            With UltraButton_down
                .Height = p_width

            End With

            With UltraButton_page_down
                .Height = p_width
            End With

            ' Tops are placed at multiples of height plus gap. With the example above they are 0,
            ' 110, 220 and 330.
            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)

            UltraButton_up.Location = New Point(UltraButton_up.Location.X, p_width + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * p_width) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * p_width) + (3 * var_RazmakIzmedjuBotuna))

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400426" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out two rows across the panel width: nine chart buttons and six general buttons. Only
    ''' Width and X are changed, and each button keeps its Y.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As System.Object, e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize


        Try
            'Na dnu ekrana gumbovi za snalazenje i pomicanje po izvjestaju
            Dim p_NumButtons As Integer = 9
            Dim p_Width As Integer = Panel_Bottom_Buttons.Width
            Dim p_Height As Integer = Panel_Bottom_Buttons.Height
            ' For example, a width of 900 with a gap of 10 gives (900 − 80) / 9 ≈ 91.1, which CInt
            ' rounds to 91. The left edges are then 0, 101, 202 and so on.
            Dim p_ButtonWidth As Integer = CInt((p_Width - ((p_NumButtons - 1) * var_RazmakIzmedjuBotuna)) / p_NumButtons)

            'Prvi podesavam sirinu svakog buttona
            With UltraButton_Graf
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_Text
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_All
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_Plus
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_Minus
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_LeftAll
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_Left
                .Width = p_ButtonWidth
            End With

            With UltraButton_Graf_Right
                .Width = p_ButtonWidth
            End With


            With UltraButton_Graf_RightAll
                .Width = p_ButtonWidth
            End With

            'A onda podesavam liniju na kojoj ce biti smjesteni
            UltraButton_Graf.Location = New Point(0, UltraButton_Graf.Location.Y)
            UltraButton_Graf_Text.Location = New Point(p_ButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_Graf_Text.Location.Y)
            UltraButton_Graf_All.Location = New Point((2 * p_ButtonWidth) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Graf_All.Location.Y)
            UltraButton_Graf_Plus.Location = New Point((3 * p_ButtonWidth) + (3 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Plus.Location.Y)
            UltraButton_Graf_Minus.Location = New Point((4 * p_ButtonWidth) + (4 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Minus.Location.Y)
            UltraButton_Graf_LeftAll.Location = New Point((5 * p_ButtonWidth) + (5 * var_RazmakIzmedjuBotuna), UltraButton_Graf_LeftAll.Location.Y)
            UltraButton_Graf_Left.Location = New Point((6 * p_ButtonWidth) + (6 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Left.Location.Y)
            UltraButton_Graf_Right.Location = New Point((7 * p_ButtonWidth) + (7 * var_RazmakIzmedjuBotuna), UltraButton_Graf_Right.Location.Y)
            ' The last chart button is aligned to the right edge rather than placed at 8 × (width
            ' + gap). With the example above it sits at 809 instead of 808, so the rounding error
            ' is absorbed by the last gap.
            UltraButton_Graf_RightAll.Location = New Point(p_Width - p_ButtonWidth, UltraButton_Graf_RightAll.Location.Y)


            'Gumbovi za opceniti prikaz
            Dim p_NumButtons2 As Integer = 6
            ' The six general buttons use the same formula. With a width of 900 and a gap of 10,
            ' (900 − 50) / 6 ≈ 141.7, which rounds to 142.
            Dim p_ButtonWidth2 As Integer = CInt((p_Width - ((p_NumButtons2 - 1) * var_RazmakIzmedjuBotuna)) / p_NumButtons2)

            With UltraButton_PrikazZaglavlja
                .Width = p_ButtonWidth2
            End With

            With UltraButton_CurItem
                .Width = p_ButtonWidth2
            End With

            With UltraButton_Minus
                .Width = p_ButtonWidth2
            End With


            With UltraButton_Plus
                .Width = p_ButtonWidth2
            End With

            With UltraButton_Tisak
                .Width = p_ButtonWidth2
            End With

            With UltraButton_Cancel
                .Width = p_ButtonWidth2
            End With

            UltraButton_PrikazZaglavlja.Location = New Point(0, UltraButton_PrikazZaglavlja.Location.Y)
            UltraButton_CurItem.Location = New Point(p_ButtonWidth2 + var_RazmakIzmedjuBotuna, UltraButton_CurItem.Location.Y)
            UltraButton_Minus.Location = New Point((2 * p_ButtonWidth2) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Minus.Location.Y)
            UltraButton_Plus.Location = New Point((3 * p_ButtonWidth2) + (3 * var_RazmakIzmedjuBotuna), UltraButton_Plus.Location.Y)
            UltraButton_Tisak.Location = New Point((4 * p_ButtonWidth2) + (4 * var_RazmakIzmedjuBotuna), UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New Point((5 * p_ButtonWidth2) + (5 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)
            ' Cancel is stretched or shrunk to reach the panel edge exactly. With the example
            ' above it sits at 760 and gets width 140.
            UltraButton_Cancel.Width = p_Width - UltraButton_Cancel.Location.X


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400427" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when the report has no table or the table has zero rows, so no output dialog
    ''' appears for an empty report.
    ''' </summary>
    Sub StartOption_TISAK()
        Try

            If var_CurrentObj.ListaPrometaDTable Is Nothing = True Then Exit Sub
            If var_CurrentObj.ListaPrometaDTable.Rows.Count = 0 Then Exit Sub


            Dim p_Form As New frm_Pub_PRINT_SELECT

            ' The selection dialog is modal. Its v_Selected_Index is read only after it closes.
            p_Form.ShowDialog()
            Me.Refresh()
            ' The form is repainted and pending messages are processed before the chosen output
            ' starts.
            Application.DoEvents()


            ' Indexes 1 to 5 map to POS print, A4 print, PDF, Excel and email. Any other index
            ' does nothing.
            Select Case p_Form.v_Selected_Index
                Case 1
                    StartOption_PRINT_POS()
                Case 2
                    StartOption_PRINT_A4()
                Case 3
                    StartOption_CREATE_PDF()
                Case 4
                    StartOption_CREATE_EXCEL()
                Case 5
                    StartOption_EMAIL_SEND()
            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400428" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT_POS()
        Try

            Dim p_Form As frm_Pub_PRINT_POS

            ' The POS print form receives the configured POS printer and the total from the
            ' payment-type totals object of var_CurrentObj.
            p_Form = New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, var_CurrentObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL)
            ' The report object and print index are set before the modal dialog opens, so the
            ' dialog works with this report's data.
            p_Form.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA)
            p_Form.ShowDialog()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400429" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Sub StartOption_PRINT_A4()
        Try


            Dim p_Form As frm_Pub_PRINT_A4
            p_Form = New frm_Pub_PRINT_A4
            ' StartPrint receives the report and index before the dialog is shown, just as
            ' SetPrintObjectAndIndex does for the POS form.
            p_Form.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA)
            p_Form.ShowDialog()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400430" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_PDF()
        Try

            ' The file name joins the trimmed premises and device settings, the report title, and
            ' the selected start and end days formatted dd.MM.yyyy. The same expression appears in
            ' the Excel and email routines, so a change to the naming must be made in all three.
            Dim p_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            'Ovaj report se pokrece na drugi nacin, jer se za svaki report salje druga varijabla i ne moze se napraviti par
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA, p_FileName, var_CurrentObj)

        Catch ex As Exception
            ' Output failures are shown to the user with the exception message and then logged.
            ' The grid and chart routines only log.
            Dim p_Form As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            p_Form.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400431" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_EXCEL()
        Try

            Dim p_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Unlike PDF and email, the Excel export also receives UltraGrid_Main along with the
            ' report object.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA, p_FileName, var_CurrentObj, UltraGrid_Main)

        Catch ex As Exception
            Dim p_Form As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            p_Form.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400432" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_EMAIL_SEND()
        Try

            ' The same file-name rule as for PDF and Excel is used here.
            Dim p_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")

            'Ovaj report se pokrece na drugi nacin, jer se za svaki report salje druga varijabla i ne moze se napraviti par
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA, p_FileName, var_CurrentObj)

        Catch ex As Exception
            ' Just as for PDF and Excel, the user sees the error message before it is logged.
            Dim p_Form As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            p_Form.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3054400433" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
