''' <summary>
''' Builds one touch-screen group: a group button plus a panel of article buttons that it arranges
''' as a grid, and whose clicks it turns into events carrying each button's Tag object. The caller
''' fills v_Button_Array_ARTIKLI with buttons whose Tag is an article tag. It then calls
''' Insert_ARTIKLI_Into_PANEL to style the buttons and add them, and
''' Add_Handler_Button_Click_ARTIKLI_ALL to wire their clicks. Buttons are sized and placed only in
''' the panel's Resize handler. That handler sums the grid cells the buttons span, takes a column
''' and row count from View_Info_Get_Panel_MATRIX, and flows the buttons left to right, row by row.
''' View_Info_Get_Artikal_Size_FONT_IMAGE uses the same cell-count bounds, so the grid and the font
''' tier change together.
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item

    ''' <summary>
    ''' Styles the group button once and hooks the panel's Resize event to the layout routine, so
    ''' article buttons are repositioned whenever the panel size changes.
    ''' </summary>
    Public Sub New()

        v_Panel_ARTIKLI.BackColor = Color.Transparent

        v_Button_TOUCH_GRUPA.AcceptsFocus = False
        v_Button_TOUCH_GRUPA.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        v_Button_TOUCH_GRUPA.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        v_Button_TOUCH_GRUPA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        v_Button_TOUCH_GRUPA.UseHotTracking = Infragistics.Win.DefaultableBoolean.False

        ' TRIM-ing TEXT 
        v_Button_TOUCH_GRUPA.Appearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        ' The group button font is read from configuration only here, so a configuration change
        ' does not affect an item that already exists.
        v_Button_TOUCH_GRUPA.Font = New Font(varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_GRUPE_FONT_NAME, varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_GRUPE_FONT_SIZE, FontStyle.Regular)

        AddHandler v_Panel_ARTIKLI.Resize, AddressOf Panel_Resize_ARTIKLI
        AddHandler v_Button_TOUCH_GRUPA.Click, AddressOf Button_TOUCH_GRUPA_Click
    End Sub

    ''' <summary>
    ''' Each call adds another handler to every button, so calling it twice makes one click raise
    ''' Event_Button_ARTIKAL_Clicked twice; call it once, after the array holds its final buttons.
    ''' </summary>
    Public Sub Add_Handler_Button_Click_ARTIKLI_ALL()
        For Each itm As Infragistics.Win.Misc.UltraButton In v_Button_Array_ARTIKLI
            AddHandler itm.Click, AddressOf Button_ARTIKAL_Click
        Next
    End Sub

    ''' <summary>
    ''' Set to True by a group button click; nothing in this class sets it back to False.
    ''' </summary>
    Public v_Touch_Grupa_Selected As Boolean = False
    Public v_Touch_Grupa_ID As Integer
    Public v_Touch_Grupa_NAME As String

    Public v_Panel_ARTIKLI As New Panel
    Public v_Button_TOUCH_GRUPA As New Infragistics.Win.Misc.UltraButton ' jedanput

    ''' <summary>
    ''' Starts as a one-slot array whose only element is Nothing; the insert and handler methods
    ''' dereference every element, so the array must be replaced with filled buttons before they are
    ''' called.
    ''' </summary>
    Public v_Button_Array_ARTIKLI(0) As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' The group button's Tag must be a group tag or Nothing, otherwise CType throws
    ''' InvalidCastException before the event is raised.
    ''' </summary>
    Private Sub Button_TOUCH_GRUPA_Click(sender As Object, e As EventArgs)
        v_Touch_Grupa_Selected = True
        Dim Touch_Grupa_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Grupa = CType(v_Button_TOUCH_GRUPA.Tag, cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Grupa)
        RaiseEvent Event_Button_TOUCH_GRUPA_Clicked(Touch_Grupa_TAG)
    End Sub

    ''' <summary>
    ''' One handler serves every article button, so the clicked button is taken from sender.
    ''' </summary>
    Private Sub Button_ARTIKAL_Click(sender As Object, e As EventArgs)
        Dim current_button As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        Dim Artikal_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal = CType(current_button.Tag, cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
        RaiseEvent Event_Button_ARTIKAL_Clicked(Artikal_TAG)

    End Sub

    ''' <summary>
    ''' Both events pass the Tag object of the clicked button, so handlers receive the data attached
    ''' when the buttons were built rather than the button itself.
    ''' </summary>
    Shadows Event Event_Button_TOUCH_GRUPA_Clicked(Touch_Grupa_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Grupa)
    Shadows Event Event_Button_ARTIKAL_Clicked(Artikal_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)

    Public Sub Insert_ARTIKLI_Into_PANEL()
        ' The first pass counts grid cells. A button takes one cell when size indexes are disabled
        ' or its Size_Index is -1 or 0; otherwise it takes Size_Index cells. Example: indexes 1, 2
        ' and 0 with the setting on give 1 + 2 + 1 = 4.
        Dim total_cells As Integer = 0
        For Each cellButton As Infragistics.Win.Misc.UltraButton In v_Button_Array_ARTIKLI
            Dim cellTag As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal = CType(cellButton.Tag, cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
            If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_SIZE_INDEX = False Or cellTag.Size_Index = -1 Or cellTag.Size_Index = 0 Then
                total_cells = total_cells + 1
            Else
                total_cells = total_cells + cellTag.Size_Index
            End If
        Next

        For Each currentButton As Infragistics.Win.Misc.UltraButton In v_Button_Array_ARTIKLI

            Dim Artikal_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal = CType(currentButton.Tag, cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
            ' The cell count is passed here, the same sum of size indexes that the grid uses, so
            ' the font tier matches the grid tier. The size index argument is not read by the
            ' callee.
            Dim Touch_SCREEN_Article_Display_Config As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Display_Artikal = View_Info_Get_Artikal_Size_FONT_IMAGE(total_cells, Artikal_TAG.Size_Index)

            ' The Font supplies the name; its size of 10 is then replaced by the tier size set
            ' through the appearance's SizeInPoints. If the lookup returned Nothing after an
            ' internal exception, this line throws.
            currentButton.Font = New Font(Touch_SCREEN_Article_Display_Config.FontName, 10, FontStyle.Regular)
            currentButton.Appearance.FontData.SizeInPoints = Touch_SCREEN_Article_Display_Config.FontSize

            If Touch_SCREEN_Article_Display_Config.FontBoolean = True Then
                currentButton.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Else
                currentButton.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            End If

            ' The image size is square and comes from IconSize of the display object; the lookup
            ' method sets only the font fields, so this is whatever value that object starts with.
            currentButton.ImageSize = New Size(Touch_SCREEN_Article_Display_Config.IconSize, Touch_SCREEN_Article_Display_Config.IconSize)
            ' Adding a button does not position it. Location and Size are set only by
            ' Panel_Resize_ARTIKLI, so buttons keep their default placement until the panel raises
            ' Resize.
            v_Panel_ARTIKLI.Controls.Add(currentButton)
        Next

    End Sub

    Private Sub Panel_Resize_ARTIKLI(sender As Object, e As EventArgs)

        ' Any exception ends the layout silently and leaves the buttons placed so far where they
        ' are; nothing is reported to the caller.
        Try


            If v_Button_Array_ARTIKLI Is Nothing Then Return
            If v_Button_Array_ARTIKLI.Length = 0 Then Return

            Dim counter As Integer

            Dim total_cntr As Integer = 0
            Dim max_cntr As Integer = v_Button_Array_ARTIKLI.Length
            Dim current_ARTICLE_tag As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal

            Dim BUTTON_MARGIN As Integer = 6

            ' Normalizes each tag's Size_Index in place, so the change stays on the tag: -1 and 0
            ' become 1, and with size indexes disabled every tag becomes 1. The sum therefore
            ' equals the count Insert_ARTIKLI_Into_PANEL computes for the same tags.
            For counter = 0 To max_cntr - 1
                current_ARTICLE_tag = CType(v_Button_Array_ARTIKLI(counter).Tag, cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
                If current_ARTICLE_tag.Size_Index = -1 Or current_ARTICLE_tag.Size_Index = 0 Then current_ARTICLE_tag.Size_Index = 1
                If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_SIZE_INDEX = False Then current_ARTICLE_tag.Size_Index = 1

                total_cntr = total_cntr + current_ARTICLE_tag.Size_Index

            Next
            '-----------------

            Dim current_MATRIX As cls_osn_GRUPA_TOUCH_SCREEN_PanelMatrix = View_Info_Get_Panel_MATRIX(total_cntr)

            Dim current_PANNEL_Width As Integer = v_Panel_ARTIKLI.Width
            Dim current_PANNEL_Height As Integer = v_Panel_ARTIKLI.Height

            ' The width leaves one margin before each column and one after the last, then divides
            ' the rest evenly; CInt rounds halves to even. Example: a panel 600 wide with 5
            ' columns gives (600 - 6 x 6) / 5 = 112.8, so 113.
            Dim current_BUTTON_width As Integer = CInt((current_PANNEL_Width - ((current_MATRIX.Panel_max_HORIZONTAL_nr + 1) * BUTTON_MARGIN)) / (current_MATRIX.Panel_max_HORIZONTAL_nr))
            ' Example: a panel 400 high with 4 rows gives (400 - 5 x 6) / 4 = 92.5, which CInt
            ' rounds to 92.
            Dim current_BUTTON_height As Integer = CInt((current_PANNEL_Height - ((current_MATRIX.Panel_max_VERTICAL_nr + 1) * BUTTON_MARGIN)) / (current_MATRIX.Panel_max_VERTICAL_nr))

            Dim start_HORIZONTAL As Integer = BUTTON_MARGIN
            Dim start_VERTICAL As Integer = BUTTON_MARGIN
            ' Holds the 1-based column where the next button starts; the vertical counter only
            ' tracks the row number.
            Dim current_Panel_HORIZONTAL_ROW_Counter As Integer = 1
            Dim current_Panel_VERTICAL_COLUMN_Counter As Integer = 1

            Dim current_Article_Size_Index As Integer = 1


            For counter = 0 To max_cntr - 1
                Dim current_Article_Button As Infragistics.Win.Misc.UltraButton = v_Button_Array_ARTIKLI(counter)
                current_ARTICLE_tag = CType(v_Button_Array_ARTIKLI(counter).Tag, cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
                If current_ARTICLE_tag.Size_Index = -1 Or current_ARTICLE_tag.Size_Index = 0 Then current_ARTICLE_tag.Size_Index = 1
                If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_SIZE_INDEX = False Then current_ARTICLE_tag.Size_Index = 1

                ' The test is true whenever the button reaches the last column. Such a button is
                ' never moved down; it closes the row and is cut to the columns left. Example with
                ' 5 columns: at column 4, a size-2 button gives 4 + 2 > 5 and keeps 1 + 5 - 4 = 2
                ' columns. At column 5 it gets 1 + 5 - 5 = 1.
                If current_Panel_HORIZONTAL_ROW_Counter + current_ARTICLE_tag.Size_Index > current_MATRIX.Panel_max_HORIZONTAL_nr Then
                    current_Article_Size_Index = 1 + current_MATRIX.Panel_max_HORIZONTAL_nr - current_Panel_HORIZONTAL_ROW_Counter
                Else
                    current_Article_Size_Index = current_ARTICLE_tag.Size_Index
                End If


                ' A span of n cells covers n button widths plus the n - 1 margins between them, so
                ' a size-2 button with width 113 is 2 x 113 + 6 = 232 wide.
                current_Article_Button.Size = New Size((current_Article_Size_Index * current_BUTTON_width) + ((current_Article_Size_Index - 1) * BUTTON_MARGIN), current_BUTTON_height)
                current_Article_Button.Location = New Point(start_HORIZONTAL, start_VERTICAL)

                ' Same test as above: the button closed the row, so the next one starts at the
                ' left margin, one row height plus one margin lower.
                If current_Panel_HORIZONTAL_ROW_Counter + current_ARTICLE_tag.Size_Index > current_MATRIX.Panel_max_HORIZONTAL_nr Then
                    current_Panel_HORIZONTAL_ROW_Counter = 1
                    current_Panel_VERTICAL_COLUMN_Counter = current_Panel_VERTICAL_COLUMN_Counter + 1

                    start_HORIZONTAL = BUTTON_MARGIN
                    start_VERTICAL = start_VERTICAL + (current_BUTTON_height + BUTTON_MARGIN)
                Else
                    current_Panel_HORIZONTAL_ROW_Counter = current_Panel_HORIZONTAL_ROW_Counter + current_ARTICLE_tag.Size_Index
                    ' Advances by the span's widths plus one margin per cell, landing one margin
                    ' past the button's right edge. The tag's Size_Index equals the span used
                    ' here, because this branch is reached only when no cutting happened.
                    start_HORIZONTAL = start_HORIZONTAL + ((current_ARTICLE_tag.Size_Index * current_BUTTON_width) + (current_ARTICLE_tag.Size_Index * BUTTON_MARGIN))
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Picks the font name, size and bold setting of the configured tier for the cell count. Each
    ''' bound is one more than the capacity of the grid named beside it (5 x 4 = 20 under 21, 10 x 9
    ''' = 90 under 91), so the tier is the smallest listed grid that holds all the cells. These
    ''' bounds must stay identical to those in View_Info_Get_Panel_MATRIX. Returns Nothing if
    ''' reading the configuration throws.
    ''' </summary>
    Public Function View_Info_Get_Artikal_Size_FONT_IMAGE(total_cntr As Integer, button_size_index As Integer) As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Display_Artikal
        Try

            Dim res As New cls_osn_GRUPA_TOUCH_SCREEN_Btn_Display_Artikal

            If total_cntr < 21 Then ''' 5 x 4
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_05_X_04_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_05_X_04_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_05_X_04_FontName
            ElseIf total_cntr < 25 Then ''' 6 x 4
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_04_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_04_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_04_FontName

            ElseIf total_cntr < 31 Then ''' 6 x 5
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_05_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_05_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_06_X_05_FontName

            ElseIf total_cntr < 36 Then ''' 7 x 5
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_05_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_05_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_05_FontName

            ElseIf total_cntr < 43 Then ''' 7 x 6
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_06_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_06_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_06_FontName

            ElseIf total_cntr < 50 Then ''' 7 x 7
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_07_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_07_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_07_FontName

            ElseIf total_cntr < 57 Then ''' 7 x 8
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_08_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_08_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_08_FontName

            ElseIf total_cntr < 64 Then ''' 7 x 9
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_09_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_09_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_07_X_09_FontName

            ElseIf total_cntr < 73 Then ''' 8 x 9
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_08_X_09_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_08_X_09_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_08_X_09_FontName

            ElseIf total_cntr < 82 Then ''' 9 x 9
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_09_X_09_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_09_X_09_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_09_X_09_FontName

            ElseIf total_cntr < 91 Then ''' 10 x 9
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_09_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_09_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_09_FontName

            ElseIf total_cntr < 101 Then ''' 10 x 10
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontName

            Else
                ' Above 100 cells, the 10 x 10 settings are reused.
                res.FontSize = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontSize
                res.FontBoolean = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontBold
                res.FontName = varConfig_TOUCH_SCREEN_ARTIKLI_FONT.Articlematrix_10_X_10_FontName


            End If

            Return res
        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Maps the cell count to columns (horizontal) and rows (vertical). Example: 22 cells is not
    ''' under 21 but is under 25, which gives 6 columns by 4 rows. A count of zero or less falls
    ''' into the first branch, so neither count is ever zero and the layout divisions stay defined.
    ''' </summary>
    Public Function View_Info_Get_Panel_MATRIX(total_cntr As Integer) As cls_osn_GRUPA_TOUCH_SCREEN_PanelMatrix
        Try


            Dim res As New cls_osn_GRUPA_TOUCH_SCREEN_PanelMatrix

            If total_cntr < 21 Then ''' 5 x 4
                res.Panel_max_HORIZONTAL_nr = 5
                res.Panel_max_VERTICAL_nr = 4

            ElseIf total_cntr < 25 Then ''' 6 x 4
                res.Panel_max_HORIZONTAL_nr = 6
                res.Panel_max_VERTICAL_nr = 4

            ElseIf total_cntr < 31 Then ''' 6 x 5
                res.Panel_max_HORIZONTAL_nr = 6
                res.Panel_max_VERTICAL_nr = 5

            ElseIf total_cntr < 36 Then ''' 7 x 5
                res.Panel_max_HORIZONTAL_nr = 7
                res.Panel_max_VERTICAL_nr = 5


            ElseIf total_cntr < 43 Then ''' 7 x 6
                res.Panel_max_HORIZONTAL_nr = 7
                res.Panel_max_VERTICAL_nr = 6



            ElseIf total_cntr < 50 Then ''' 7 x 7
                res.Panel_max_HORIZONTAL_nr = 7
                res.Panel_max_VERTICAL_nr = 7


            ElseIf total_cntr < 57 Then ''' 7 x 8
                res.Panel_max_HORIZONTAL_nr = 7
                res.Panel_max_VERTICAL_nr = 8

            ElseIf total_cntr < 64 Then ''' 7 x 9
                res.Panel_max_HORIZONTAL_nr = 7
                res.Panel_max_VERTICAL_nr = 9

            ElseIf total_cntr < 73 Then ''' 8 x 9
                res.Panel_max_HORIZONTAL_nr = 8
                res.Panel_max_VERTICAL_nr = 9

            ElseIf total_cntr < 82 Then ''' 9 x 9
                res.Panel_max_HORIZONTAL_nr = 9
                res.Panel_max_VERTICAL_nr = 9

            ElseIf total_cntr < 91 Then  ''' 10 x 9
                res.Panel_max_HORIZONTAL_nr = 10
                res.Panel_max_VERTICAL_nr = 9

            ElseIf total_cntr < 101 Then ''' 10 x 10
                res.Panel_max_HORIZONTAL_nr = 10
                res.Panel_max_VERTICAL_nr = 10

            Else
                ' Above 100 cells the grid stays 10 x 10, so the flow in Panel_Resize_ARTIKLI
                ' keeps adding rows beyond the panel's height.
                res.Panel_max_HORIZONTAL_nr = 10
                res.Panel_max_VERTICAL_nr = 10


            End If


            Return res

        Catch ex As Exception
            Return Nothing

        End Try

    End Function

End Class


''' <summary>
''' Object stored in each article button's Tag and handed out by Event_Button_ARTIKAL_Clicked.
''' Size_Index is the number of grid columns the button spans; -1 and 0 count as one, and
''' Panel_Resize_ARTIKLI overwrites those values with 1.
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal
    Public ID As String
    Public Sifra As String
    Public Naziv As String
    Public Cijena As Double

    Public Color_Index As Integer
    Public Size_Index As Integer
End Class


''' <summary>
''' Object stored in the group button's Tag and passed unchanged to
''' Event_Button_TOUCH_GRUPA_Clicked.
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Grupa
    Public ID As Integer
    Public Naziv As String

    Public Color_Index As Integer

End Class
