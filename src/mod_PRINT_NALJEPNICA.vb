' Prints item labels, each carrying a company name, barcode, article code, article name and price,
' in a grid on the page. A caller passes a source object and two enums to
' mod_print_naljepnice_PRINT____M_A_I_N, which calls mod_print_naljepnice_InitConfig. InitConfig
' rebuilds the print objects and attaches the one PrintPage handler that matches the source kind,
' so EnumPrintNaljepnicaObject must be set before that call. Opening the print preview then drives
' the handler page by page. The handler moves the shared cursor rectangle v_Rect_Kalkulacija_Image
' from slot to slot and calls one of four layout routines for each label. Between pages, the
' module-level counters print_cntr and print_cntr_sub hold the resume point, and the shared
' integers in mod_PUBLIC_VARIABLES hold a count of empty slots to leave before the first label.
Imports System.Drawing.Printing
Imports TechnoRiver.BarcodeDeveloper

Public Module mod_PRINT_NALJEPNICA

    '------------------------------------------------------------------
    'UNIVERZALNE STATIC VARIABLE ZA SVE PRINT OPCIJE u ovom modulu
    '------------------------------------------------------------------
    '----- PRINT
    Public EnumPrintNaljepnicaType As Enum_PrintNaljepnicaType = Enum_PrintNaljepnicaType.TYPE_4     'defaultni je TYPE_4 za naljepnice. svaiko mijenjanje opcijom Page setup je trenutno.
    ''' <summary>
    ''' Index of the next source row (or copy, for a single article) to draw. It survives between
    ''' PrintPage calls so a new page resumes where the last one stopped. Each handler sets it back
    ''' to 0 after its final label, so the next run, such as printing after the preview, starts
    ''' again from the first row.
    ''' </summary>
    Dim print_cntr As Integer = 0
    ''' <summary>
    ''' In per-unit mode, the index of the next copy within the current row. For example, a row with
    ''' quantity 5 that broke after its third copy is saved as 3, so the next page draws copies 3
    ''' and 4.
    ''' </summary>
    Dim print_cntr_sub As Integer = 0

    ''' <summary>
    ''' Created anew by mod_print_naljepnice_InitConfig on every print request. Both the dialog and
    ''' the preview point at this document, so its PrintPage handler serves both the preview
    ''' rendering and the real printing.
    ''' </summary>
    Private pub_PrintDocument_NALJEPNICE As PrintDocument
    Private pub_PrintDialog_NALJEPNICE As PrintDialog
    Private pub_PrintPreviewDialog_NALJEPNICE As PrintPreviewDialog

    ''' <summary>
    ''' Holders for the label data. In a given run only the field that matches
    ''' EnumPrintNaljepnicaObject is assigned and read; the others keep whatever an earlier run left
    ''' in them.
    ''' </summary>
    Private ObjNaljepnice_PRIMKA As cls_sklad_PRIMKA_Item
    Private ObjNaljepnice_LISTA_ARTIKALA As cls_osn_ARTIKAL_List
    Private ObjNaljepnice_ARTIKAL As cls_osn_ARTIKAL_Item

    '----- STATCI VARIABLES FOR CONFIG FILE
    Dim v_config_Naljepnica_WIDTH As Integer
    ''' <summary>
    ''' Label height, paired with the width above, copied from configuration in InitConfig. Together
    ''' they size the cursor rectangle that every label is laid out in.
    ''' </summary>
    Dim v_config_Naljepnica_HEIGTH As Integer
    ''' <summary>
    ''' Horizontal and vertical gaps that are added between neighbouring labels when the cursor
    ''' moves to the next slot or drops to the next row.
    ''' </summary>
    Dim v_config_Naljepnica_RAZMAK_X As Integer
    Dim v_config_Naljepnica_RAZMAK_Y As Integer
    ''' <summary>
    ''' Base fonts for the fitter. Only their family and bold flag feed the fitted fonts, so the
    ''' sizes 10 and 11 set in InitConfig matter only when a text is empty and the font is cloned as
    ''' it is.
    ''' </summary>
    Dim v_config_Naljepnica_FONT_Normal As Font
    Dim v_config_Naljepnica_FONT_Bold As Font
    ''' <summary>
    ''' Page margins in hundredths of an inch, applied to the document's default page settings.
    ''' MarginBounds in the page handlers is derived from them and bounds the label grid on every
    ''' page.
    ''' </summary>
    Dim v_config_Naljepnica_PageMargin_LEFT As Integer
    Dim v_config_Naljepnica_PageMargin_RIGHT As Integer
    Dim v_config_Naljepnica_PageMargin_TOP As Integer
    Dim v_config_Naljepnica_PageMargin_BOTTOM As Integer

    ''' <summary>
    ''' Cursor rectangle shared by all three page handlers. InitConfig sets its size once. Each
    ''' handler resets its X and Y to the top-left of the margin area at the start of every page and
    ''' moves it one slot after each label.
    ''' </summary>
    Dim v_Rect_Kalkulacija_Image As RectangleF
    ''' <summary>
    ''' LightGray fills. Brush_NazivTvrtke paints the company band in TIP_1, and Brush_Cijena paints
    ''' the price band in TIP_1 and TIP_3; both are drawn before their text.
    ''' </summary>
    Private Brush_NazivTvrtke As New SolidBrush(Color.LightGray)
    Private Brush_Cijena As New SolidBrush(Color.LightGray)
    ''' <summary>
    ''' Pens.Black is a shared stock pen, so this module never disposes it. It outlines whole labels
    ''' and the TIP_1 company band.
    ''' </summary>
    Private Pen_Border As Pen = Pens.Black

    '-----
    Private strFormat_CENTERED As New StringFormat
    ''' <summary>
    ''' Three reusable formats that InitConfig configures: centred, left (default near alignment)
    ''' and right-aligned, all centred vertically. They are created once for the module, so each
    ''' InitConfig call only sets the same properties again.
    ''' </summary>
    Private strFormat_LEFT As New StringFormat
    Private strFormat_RIGHT As New StringFormat
    '-----
    Private BarCodeObj As BarcodeControl
    '-----

    Public EnumPrintNaljepnicaObject As Enum_PrintNaljepnicaObject
    '----------------------------------------------------------------------------

    Private Function mod_public_GetBestLabelFont_ToFit(inGraphic As Graphics, intext As String, ByRef inRectangle As Rectangle, Infont As Font, ByVal MaxFont As Integer) As Object

        ' Finds the largest size, from MaxFont down to 3, at which the text fits the rectangle.
        ' Each size is measured with the input font's family and bold style, and the text must be
        ' strictly narrower and shorter than the rectangle. The function returns a new Font of
        ' that size, which the caller disposes. If no size fits, size 3 is used. If MaxFont is
        ' below 3, the loop does not run and size 3 is returned. The rectangle is passed ByRef but
        ' never changed.
        Try
            Dim str_Font As Font = Infont
            ' For empty text a copy of the input font is returned with its own size.
            If intext.Length > 0 Then
                ' Floor of the search, and also the size used when even the smallest tried size
                ' does not fit.
                Dim MinimumFont As Integer = 3      '2017.02.16 - Problem /Nabijeno tekstom/
                Dim ma As Integer = MinimumFont
                Dim mw As Integer = inRectangle.Width
                Dim mh As Integer = inRectangle.Height
                Dim fntStyle As FontStyle
                ' Only the bold flag is carried over, so italic or underline on the input font is
                ' lost in the fitted font.
                If Infont.Bold = True Then
                    fntStyle = FontStyle.Bold
                Else
                    fntStyle = FontStyle.Regular
                End If
                Dim fntStyle_Temp As Font
                Dim benchmark_Var As SizeF
                Dim drawnSize_Var As SizeF
                ' Sizes are tried largest first, so the first fit is the biggest one.
                ' MeasureString is called without a layout width, so the text is measured as one
                ' unwrapped line, and a long name drives the size down rather than wrapping. Each
                ' trial font is disposed right after it is measured.
                For i = MaxFont To MinimumFont Step -1
                    fntStyle_Temp = New Font(Infont.FontFamily, i, fntStyle)
                    benchmark_Var = inGraphic.MeasureString(intext, fntStyle_Temp)
                    drawnSize_Var = inGraphic.MeasureString(intext, fntStyle_Temp)
                    fntStyle_Temp.Dispose()
                    ' Both comparisons are strict. With a rectangle 20 high, a size that measures
                    ' exactly 20.0 high is rejected and the next smaller size is tried.
                    If benchmark_Var.Height < mh And benchmark_Var.Width < mw Then
                        ma = i
                        Exit For
                    End If
                Next
                str_Font = New Font(Infont.FontFamily, ma, fntStyle)
            Else
                ' Cloned so that the caller can dispose the returned font without disposing the
                ' module-wide base font.
                str_Font = CType(Infont.Clone(), Font)
            End If
            Return str_Font
        Catch ex As Exception
            ' The caller receives Nothing after any failure. A null intext also ends up here,
            ' because reading .Length on it throws inside the Try.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565400" & vbNewLine & ex.ToString)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Rebuilds every printing object for one request. It disposes the previous document, dialogs,
    ''' barcode control and base fonts, creates new ones, and links both dialogs to the new
    ''' document. It then attaches at most one PrintPage handler, chosen by
    ''' EnumPrintNaljepnicaObject. Because the document is recreated each time, handlers from
    ''' earlier requests are not carried over. Finally it copies sizes, gaps and margins from
    ''' varConfig_PRINT_NALJEPNICE, sets up the barcode control and string formats, and clears the
    ''' page counters.
    ''' </summary>
    Public Sub mod_print_naljepnice_InitConfig()

        ' On the very first call all these fields are Nothing, so these checks skip the disposal.
        If pub_PrintPreviewDialog_NALJEPNICE IsNot Nothing Then pub_PrintPreviewDialog_NALJEPNICE.Dispose()
        If pub_PrintDialog_NALJEPNICE IsNot Nothing Then pub_PrintDialog_NALJEPNICE.Dispose()
        If pub_PrintDocument_NALJEPNICE IsNot Nothing Then pub_PrintDocument_NALJEPNICE.Dispose()
        If BarCodeObj IsNot Nothing Then BarCodeObj.Dispose()
        If v_config_Naljepnica_FONT_Normal IsNot Nothing Then v_config_Naljepnica_FONT_Normal.Dispose()
        If v_config_Naljepnica_FONT_Bold IsNot Nothing Then v_config_Naljepnica_FONT_Bold.Dispose()
        pub_PrintDocument_NALJEPNICE = New PrintDocument
        pub_PrintDialog_NALJEPNICE = New PrintDialog
        pub_PrintPreviewDialog_NALJEPNICE = New PrintPreviewDialog

        ' Both dialogs share the one document, so the preview and the real print run the same
        ' handlers over the same module counters.
        pub_PrintDialog_NALJEPNICE.Document = pub_PrintDocument_NALJEPNICE
        pub_PrintPreviewDialog_NALJEPNICE.Document = pub_PrintDocument_NALJEPNICE

        ' A value outside these three cases leaves the document with no PrintPage handler, so no
        ' labels are drawn for that request.
        Select Case EnumPrintNaljepnicaObject
            Case Enum_PrintNaljepnicaObject.PRIMKA_KALKULACIJA
                AddHandler pub_PrintDocument_NALJEPNICE.PrintPage, AddressOf PrintDocument_Naljepnice_KALKULACIJA_PrintPage
            Case Enum_PrintNaljepnicaObject.LISTA_ARTIKALA
                AddHandler pub_PrintDocument_NALJEPNICE.PrintPage, AddressOf PrintDocument_Naljepnice_LISTA_ARTIKALA_PrintPage
            Case Enum_PrintNaljepnicaObject.ARTIKAL
                AddHandler pub_PrintDocument_NALJEPNICE.PrintPage, AddressOf PrintDocument_Naljepnice_ARTIKAL_PrintPage
        End Select
        ' BeginPrint fires at the start of every print run, including each preview render and a
        ' print started from the preview, so the skip count is restored before each run.
        AddHandler pub_PrintDocument_NALJEPNICE.BeginPrint, AddressOf PrintDocument_BeforePrint
        '----
        v_config_Naljepnica_WIDTH = varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Width
        ' These values are read only here, so a configuration change takes effect at the next
        ' print request.
        v_config_Naljepnica_HEIGTH = varConfig_PRINT_NALJEPNICE.var_CONFIG_BarCode_Image_Heigth
        v_config_Naljepnica_RAZMAK_X = varConfig_PRINT_NALJEPNICE.var_CONFIG_Razmak_Slika_X
        v_config_Naljepnica_RAZMAK_Y = varConfig_PRINT_NALJEPNICE.var_CONFIG_Razmak_Slika_Y
        v_config_Naljepnica_PageMargin_LEFT = varConfig_PRINT_NALJEPNICE.var_CONFIG_Margine_LEFT
        v_config_Naljepnica_PageMargin_RIGHT = varConfig_PRINT_NALJEPNICE.var_CONFIG_Margine_RIGHT
        v_config_Naljepnica_PageMargin_TOP = varConfig_PRINT_NALJEPNICE.var_CONFIG_Margine_TOP
        v_config_Naljepnica_PageMargin_BOTTOM = varConfig_PRINT_NALJEPNICE.var_CONFIG_Margine_BOTTOM

        ' Only the family names come from configuration; the fitter replaces these sizes for each
        ' text field.
        v_config_Naljepnica_FONT_Normal = New Font(varConfig_PRINT_NALJEPNICE.FontName_NORMAL, 10, FontStyle.Regular)
        v_config_Naljepnica_FONT_Bold = New Font(varConfig_PRINT_NALJEPNICE.FontName_BOLD, 11, FontStyle.Bold)
        '---BARCODE OBJ -----
        BarCodeObj = New BarcodeControl

        ' A configuration value of 1, 2 or 3 selects the symbology. Any other value leaves
        ' whatever symbology the newly created control starts with.
        Select Case varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_BARCODE_TYPE
            Case 1
                BarCodeObj.Symbology = BarcodeControl.BarcodeSymbology.Code_128
            Case 2
                BarCodeObj.Symbology = BarcodeControl.BarcodeSymbology.Code_39_Mod43
            Case 3
                BarCodeObj.Symbology = BarcodeControl.BarcodeSymbology.EAN_13
        End Select

        ' Configuration decides whether the human-readable digits appear with the bars. The check
        ' digit text, start/stop characters and check bar are always switched on below.
        If varConfig_PRINT_NALJEPNICE.Primka_ISPIS_BAR_KOD_BROJA = True Then
            BarCodeObj.DisplayText = BarcodeControl.BarcodeDisplayText.Text_Shown
        Else
            BarCodeObj.DisplayText = BarcodeControl.BarcodeDisplayText.Text_Hidden
        End If

        BarCodeObj.BorderStyle = BorderStyle.None
        BarCodeObj.BoundaryZoneX = 150
        BarCodeObj.BoundaryZoneY = 50
        BarCodeObj.BackColor = Color.FromArgb(255, 255, 254)
        BarCodeObj.DisplayCheckDigitText = BarcodeControl.BarcodeDisplayCheckDigitText.Text_Shown
        BarCodeObj.DisplayStartStopCharacter = BarcodeControl.BarcodeDisplayStartStopCharacter.Character_Shown
        BarCodeObj.DisplayCheckBar = BarcodeControl.BarcodeDisplayCheckBar.Chk_Bar_Shown

        '-----
        pub_PrintDocument_NALJEPNICE.DefaultPageSettings.Margins.Left = v_config_Naljepnica_PageMargin_LEFT
        pub_PrintDocument_NALJEPNICE.DefaultPageSettings.Margins.Right = v_config_Naljepnica_PageMargin_RIGHT
        pub_PrintDocument_NALJEPNICE.DefaultPageSettings.Margins.Top = v_config_Naljepnica_PageMargin_TOP
        pub_PrintDocument_NALJEPNICE.DefaultPageSettings.Margins.Bottom = v_config_Naljepnica_PageMargin_BOTTOM

        '---------------------------------------------------------------------------------

        v_Rect_Kalkulacija_Image = New RectangleF
        ' Only the size is set here. The page handlers position X and Y at the start of every
        ' page.
        v_Rect_Kalkulacija_Image.Width = v_config_Naljepnica_WIDTH
        v_Rect_Kalkulacija_Image.Height = v_config_Naljepnica_HEIGTH

        '---------------------------------------------------------
        strFormat_CENTERED.Alignment = StringAlignment.Center
        '---
        '20.01.2017. Trimming i FormatFlags u CENTARED dio !!!!! FONT SE NOVI PUT SMANJUJE !!!!!!!!!!
        strFormat_CENTERED.Trimming = StringTrimming.Character
        ' MeasureTrailingSpaces makes DrawString count the padding spaces that the layouts add
        ' around their texts, so a trailing double space pushes right-aligned text in from the
        ' frame.
        strFormat_CENTERED.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        strFormat_CENTERED.LineAlignment = StringAlignment.Center
        '---------------------------------------------------------
        strFormat_LEFT.Trimming = StringTrimming.Character
        strFormat_LEFT.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        strFormat_LEFT.LineAlignment = StringAlignment.Center
        '---------------------------------------------------------
        strFormat_RIGHT.Alignment = StringAlignment.Far
        strFormat_RIGHT.LineAlignment = StringAlignment.Center
        strFormat_RIGHT.Trimming = StringTrimming.Character
        strFormat_RIGHT.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        '---------------------------------------------------------

        print_cntr = 0
        print_cntr_sub = 0
    End Sub

    ''' <summary>
    ''' Entry point for one label print. It records which source and layout are wanted, then
    ''' rebuilds the print objects; InitConfig reads EnumPrintNaljepnicaObject, which is why that
    ''' enum is assigned first. It stores inObj in the matching typed field and opens the print
    ''' preview modally. The preview's rendering is what calls the PrintPage handler chosen in
    ''' InitConfig.
    ''' </summary>
    Public Sub mod_print_naljepnice_PRINT____M_A_I_N(inObj As Object, in_Enum_object As Enum_PrintNaljepnicaObject, in_Enum_type As Enum_PrintNaljepnicaType)

        '1. globalna varijabla koja definira koju vrstu naljepnica printamo
        EnumPrintNaljepnicaType = in_Enum_type
        EnumPrintNaljepnicaObject = in_Enum_object

        '2.init config variables
        mod_print_naljepnice_InitConfig()

        print_cntr = 0
        print_cntr_sub = 0

        '3.utvrditi koji je variable ukljuceno u print
        Select Case in_Enum_object
            ' Each assignment converts inObj at run time to the field's type. An object of another
            ' type throws here, outside any Try, before the preview opens.
            Case Enum_PrintNaljepnicaObject.PRIMKA_KALKULACIJA
                ObjNaljepnice_PRIMKA = inObj
            Case Enum_PrintNaljepnicaObject.LISTA_ARTIKALA
                ObjNaljepnice_LISTA_ARTIKALA = inObj
            Case Enum_PrintNaljepnicaObject.ARTIKAL
                ObjNaljepnice_ARTIKAL = inObj
        End Select

        '4.prikazati Print Preview
        pub_PrintPreviewDialog_NALJEPNICE.ShowDialog()
    End Sub
    '------------------------------------------------------------------------------------------

    Private Sub PrintDocument_BeforePrint(sender As Object, e As PrintEventArgs)
        ' Copies mod_variable_Var_INTEGER_2 into mod_variable_Var_INTEGER_1 when a print run
        ' begins. The page handlers treat INTEGER_1 as the number of slots to leave empty on the
        ' first page and clear it once used. Without this copy, only the first run (the preview)
        ' would honour the skip, and a print started afterwards would begin in the first slot.
        Try
            mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("263463444404" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------
    Private Sub PrintDocument_Naljepnice_KALKULACIJA_PrintPage(sender As Object, e As PrintPageEventArgs)

        ' Draws one page of labels from the rows of ObjNaljepnice_PRIMKA.ArtikliList_DView. It
        ' first leaves any requested slots empty, then walks the rows from print_cntr, drawing one
        ' label per row or one per unit of quantity, and moves the cursor after each label. When
        ' the next label row would cross the bottom margin and labels remain, it saves its place,
        ' sets HasMorePages and returns. The print system then calls it again for the next page.
        Try
            ' Every page starts the grid at the top-left corner of the margin area.
            v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
            v_Rect_Kalkulacija_Image.Y = e.MarginBounds.Top
            '----------------
            '2.PRINT slika
            '----------------
            Dim i As Integer
            Dim j As Integer
            ' Row count of the view. With 0 rows the drawing loop does nothing and the document
            ' ends after this page.
            Dim cnt As Integer = ObjNaljepnice_PRIMKA.ArtikliList_DView.Count
            '----------mora se alocirati za svagi item
            Dim str_NazivArtikla As String
            Dim str_JMJ As String
            Dim str_Sifra As String
            Dim int_Kolicina As Integer
            Dim dbl_Cijena As Double
            Dim str_Cijena As String
            Dim str_BarCode As String
            '----------
            '----------
            Dim str_BrojKalk As String = ObjNaljepnice_PRIMKA.RedniBrojUSistemu.ToString & "/" & ObjNaljepnice_PRIMKA.Time_Knjizenja.Year.ToString
            '-
            For i = 0 To mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 - 1    'Ispis od nekog mjesta
                '-----------------------------------------------------------------------------------------------
                v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                ' Wrap rule used throughout the module: if the label at the new X would end past
                ' the right margin, return to the left margin and move down one label height plus
                ' the vertical gap. For example, with a margin width of 800, label width 200 and
                ' gap 10, slots start at +0, +210 and +420. A slot at +630 would end at +830, past
                ' 800, so each row holds three labels.
                If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                    v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                    v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                    ' If the skipped slots alone fill the page, that page stays blank and the
                    ' labels begin on the next page. INTEGER_1 is cleared first, so the next call
                    ' does not skip again.
                    If v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                        e.HasMorePages = True
                        '---
                        mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = 0
                        '---
                        Exit Sub
                    End If
                End If
            Next
            'Ispis od nekog mjesta
            mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = 0
            '---
            For i = print_cntr To cnt - 1
                ' Every label here carries the same calculation text built above: the sequence
                ' number, a slash and the booking year. Each row's fields are read by column name
                ' through the DB-to-app conversion helpers.
                str_Sifra = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_PRIMKA.ArtikliList_DView(i).Item("ar_sifra"))
                str_NazivArtikla = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_PRIMKA.ArtikliList_DView(i).Item("ar_naziv"))
                dbl_Cijena = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(ObjNaljepnice_PRIMKA.ArtikliList_DView(i).Item("ps_calc_mpc")))
                ' The format gives at least one integer digit, group separators and two decimals,
                ' using the current culture. Under comma-grouping, dot-decimal settings, 1234.5
                ' becomes 1,234.50 and 0 becomes 0.00.
                str_Cijena = dbl_Cijena.ToString("####,##0.00")
                int_Kolicina = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(ObjNaljepnice_PRIMKA.ArtikliList_DView(i).Item("ps_ar_kolicina")))
                str_BarCode = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_PRIMKA.ArtikliList_DView(i).Item("ar_barcode"))
                str_JMJ = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_PRIMKA.ArtikliList_DView(i).Item("ar_jmj"))

                ' Configuration switch: per-unit mode prints one label for each unit of
                ' ps_ar_kolicina; otherwise each row gets one label.
                If varConfig_PRINT_NALJEPNICE.Primka_ISPIS_JMJ_POSEBNO = True Then
                    '------------------------------------------------
                    'ispis za svaku kolicinu - naljepnicu zasebno
                    '------------------------------------------------
                    For j = print_cntr_sub To int_Kolicina - 1
                        ' A new cls_print_RECTANGLE is built from the cursor for each label, and
                        ' the cursor moves only after the label is drawn.
                        Dim obj As New cls_print_RECTANGLE(v_Rect_Kalkulacija_Image)

                        ' Chooses the layout routine; a type not listed here falls back to TIP_1.
                        Select Case EnumPrintNaljepnicaType
                            Case Enum_PrintNaljepnicaType.TYPE_1
                                Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                       str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                            Case Enum_PrintNaljepnicaType.TYPE_2
                                Print_Naljepnica_TIP_2(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                       str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                            Case Enum_PrintNaljepnicaType.TYPE_3
                                Print_Naljepnica_TIP_3(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                       str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                            Case Enum_PrintNaljepnicaType.TYPE_4
                                Print_Naljepnica_TIP_4(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                       str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                            Case Else
                                Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                       str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                        End Select

                        v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                        If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                            v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                            v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                            ' A page break happens only when something remains (another copy of
                            ' this row or another row), so a label that exactly fills the page
                            ' does not add an empty trailing page. If the break comes right after
                            ' a row's last copy, print_cntr_sub equals the quantity. On the next
                            ' page the inner loop then runs zero times, the sub-index resets, and
                            ' printing continues with the next row.
                            If (j + 1 < int_Kolicina Or i + 1 < cnt) AndAlso v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                                print_cntr = i
                                print_cntr_sub = j + 1
                                e.HasMorePages = True
                                Return
                            End If
                        End If
                    Next
                    ' Each new row starts from its first copy.
                    print_cntr_sub = 0
                Else
                    '------------------------------------------------
                    'ispis 1 naljepnice po artiklu - bez kolicine
                    '------------------------------------------------
                    Dim obj As New cls_print_RECTANGLE(v_Rect_Kalkulacija_Image)
                    '---
                    Select Case EnumPrintNaljepnicaType
                        Case Enum_PrintNaljepnicaType.TYPE_1
                            Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                    str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                        Case Enum_PrintNaljepnicaType.TYPE_2
                            Print_Naljepnica_TIP_2(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                  str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                        Case Enum_PrintNaljepnicaType.TYPE_3
                            Print_Naljepnica_TIP_3(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                  str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                        Case Enum_PrintNaljepnicaType.TYPE_4
                            Print_Naljepnica_TIP_4(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                  str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                        Case Else
                            Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                 str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    End Select

                    v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                    If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                        v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                        v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                        ' The break saves i + 1 because this row's single label is already drawn.
                        ' When i + 1 equals cnt, no break is taken even if the cursor has passed
                        ' the bottom, and the loop ends.
                        If i + 1 < cnt AndAlso v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                            print_cntr = i + 1
                            e.HasMorePages = True
                            Return
                        End If
                    End If
                End If
            Next
            ' Reached only after every row is drawn. The document ends, and print_cntr returns to
            ' 0 so a later run starts again from row 0.
            e.HasMorePages = False
            print_cntr = 0

        Catch ex As Exception
            ' The exception is logged and swallowed, so this page is treated as the last one
            ' unless HasMorePages was already set in this call.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565404" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same paging scheme as the calculation handler, but for the rows of
    ''' ObjNaljepnice_LISTA_ARTIKALA.Lista_DView and always with one label per row. The calculation
    ''' text is empty, so TIP_1 and TIP_2 leave their calculation cell blank for these labels.
    ''' </summary>
    Private Sub PrintDocument_Naljepnice_LISTA_ARTIKALA_PrintPage(sender As Object, e As PrintPageEventArgs)

        Try
            v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
            v_Rect_Kalkulacija_Image.Y = e.MarginBounds.Top
            '----------------
            '2.PRINT slika
            '----------------
            Dim i As Integer
            ' Row count of the list. Between pages, print_cntr holds an index into this view.
            Dim cnt As Integer = ObjNaljepnice_LISTA_ARTIKALA.Lista_DView.Count
            '----------mora se alocirati za svagi item
            Dim str_NazivArtikla As String
            Dim str_JMJ As String
            Dim str_Sifra As String
            Dim int_Kolicina As Integer
            Dim dbl_Cijena As Double
            Dim str_Cijena As String
            Dim str_BarCode As String
            '----------
            Dim str_BrojKalk As String = ""
            '-
            For i = 0 To mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 - 1    'Ispis od nekog mjesta
                '-----------------------------------------------------------------------------------------------
                v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                    v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                    v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                    ' As in the calculation handler, skipped slots that overflow the page leave
                    ' that page blank, and the labels start on the next page.
                    If v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                        e.HasMorePages = True
                        '---
                        mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = 0
                        '---
                        Exit Sub
                    End If
                End If
            Next
            'Ispis od nekog mjesta
            mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = 0
            '---

            For i = print_cntr To cnt - 1
                str_Sifra = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_LISTA_ARTIKALA.Lista_DView(i).Item("ar_sifra"))
                str_NazivArtikla = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_LISTA_ARTIKALA.Lista_DView(i).Item("ar_naziv"))
                ' The list uses the ar_cijena_mpc_1 price column, formatted the same way as in the
                ' calculation handler.
                dbl_Cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(ObjNaljepnice_LISTA_ARTIKALA.Lista_DView(i).Item("ar_cijena_mpc_1"))
                str_Cijena = dbl_Cijena.ToString("####,##0.00")
                str_BarCode = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_LISTA_ARTIKALA.Lista_DView(i).Item("ar_barcode"))
                str_JMJ = mod_convert_data_DB_To_APP_Get_TEXT(ObjNaljepnice_LISTA_ARTIKALA.Lista_DView(i).Item("ar_jmj"))

                '------------------------------------------------
                'ispis 1 naljepnice po artiklu - bez kolicine
                '------------------------------------------------
                Dim obj As New cls_print_RECTANGLE(v_Rect_Kalkulacija_Image)

                Select Case EnumPrintNaljepnicaType
                    Case Enum_PrintNaljepnicaType.TYPE_1
                        Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Enum_PrintNaljepnicaType.TYPE_2
                        Print_Naljepnica_TIP_2(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Enum_PrintNaljepnicaType.TYPE_3
                        Print_Naljepnica_TIP_3(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Enum_PrintNaljepnicaType.TYPE_4
                        Print_Naljepnica_TIP_4(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Else
                        Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                                str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                End Select

                v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                    v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                    v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                    ' A break happens only while rows remain, and it saves the index of the next
                    ' row to draw.
                    If i + 1 < cnt AndAlso v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                        print_cntr = i + 1
                        e.HasMorePages = True
                        Return
                    End If
                End If
            Next
            ' All rows are done, so the counter resets for the next run.
            e.HasMorePages = False
            print_cntr = 0

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("678687544" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Prints mod_variable_Var_INTEGER_3 identical labels for the single ObjNaljepnice_ARTIKAL,
    ''' with the same skip, wrap and page-break rules; here print_cntr counts copies already drawn
    ''' rather than rows. For example, 25 copies on a page that holds 12 labels give pages of 12, 12
    ''' and 1, with print_cntr saved as 12 and then 24.
    ''' </summary>
    Private Sub PrintDocument_Naljepnice_ARTIKAL_PrintPage(sender As Object, e As PrintPageEventArgs)

        Try
            v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
            v_Rect_Kalkulacija_Image.Y = e.MarginBounds.Top

            '----------------
            '2.PRINT slika
            '----------------
            Dim i As Integer
            ' The copy count comes from shared state set elsewhere. A value of 0 or less draws no
            ' labels, and the document ends after this page.
            Dim cnt As Integer = mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_3
            '----------mora se alocirati za svagi item
            Dim str_NazivArtikla As String
            Dim str_JMJ As String
            Dim str_Sifra As String
            Dim int_Kolicina As Integer
            Dim dbl_Cijena As Double
            Dim str_Cijena As String
            Dim str_BarCode As String
            '----------
            Dim str_BrojKalk As String = ""
            '-
            For i = 0 To mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 - 1    'Ispis od nekog mjesta
                v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                    v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                    v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                    If v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                        e.HasMorePages = True
                        '---
                        mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = 0
                        '---
                        Exit Sub
                    End If
                End If
            Next
            'Ispis od nekog mjesta
            mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_1 = 0
            '---
            For i = print_cntr To cnt - 1
                ' The same article fields are read on every pass, so every copy is identical.
                str_Sifra = ObjNaljepnice_ARTIKAL.sifra
                str_NazivArtikla = ObjNaljepnice_ARTIKAL.naziv
                dbl_Cijena = ObjNaljepnice_ARTIKAL.cijena_mpc_1
                str_Cijena = dbl_Cijena.ToString("####,##0.00")
                str_BarCode = ObjNaljepnice_ARTIKAL.barcode
                str_JMJ = ObjNaljepnice_ARTIKAL.jmj

                '------------------------------------------------
                'ispis 1 naljepnice po artiklu - bez kolicine
                '------------------------------------------------
                Dim obj As New cls_print_RECTANGLE(v_Rect_Kalkulacija_Image)

                Select Case EnumPrintNaljepnicaType
                    Case Enum_PrintNaljepnicaType.TYPE_1
                        Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Enum_PrintNaljepnicaType.TYPE_2
                        Print_Naljepnica_TIP_2(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Enum_PrintNaljepnicaType.TYPE_3
                        Print_Naljepnica_TIP_3(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Enum_PrintNaljepnicaType.TYPE_4
                        Print_Naljepnica_TIP_4(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                    Case Else
                        Print_Naljepnica_TIP_1(e, obj, varConfig_LICENCE_MAIN.str_CONFIG_CompanyName, str_BarCode, str_NazivArtikla,
                                               str_Sifra, str_JMJ, str_BrojKalk, str_Cijena)
                End Select

                v_Rect_Kalkulacija_Image.X = v_Rect_Kalkulacija_Image.X + (v_Rect_Kalkulacija_Image.Width + v_config_Naljepnica_RAZMAK_X)
                If v_Rect_Kalkulacija_Image.X + v_Rect_Kalkulacija_Image.Width > e.MarginBounds.Left + e.MarginBounds.Width Then
                    v_Rect_Kalkulacija_Image.X = e.MarginBounds.Left
                    v_Rect_Kalkulacija_Image.Y = v_Rect_Kalkulacija_Image.Y + (v_Rect_Kalkulacija_Image.Height + v_config_Naljepnica_RAZMAK_Y)
                    ' A break happens only while copies remain, and it saves the number of copies
                    ' drawn so far.
                    If i + 1 < cnt AndAlso v_Rect_Kalkulacija_Image.Y + v_Rect_Kalkulacija_Image.Height > e.MarginBounds.Top + e.MarginBounds.Height Then
                        print_cntr = i + 1
                        e.HasMorePages = True
                        Return
                    End If
                End If
            Next
            e.HasMorePages = False
            print_cntr = 0

        Catch ex As Exception
            ' The exception is logged and swallowed; HasMorePages stays as it was in this call.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565406" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub Print_Naljepnica_TIP_1(e As PrintPageEventArgs, inRectToPrint As cls_print_RECTANGLE, inTvrtka As String, inBarCode As String, inNazivArtikla As String,
                                       inSifra As String, inJMJ As String, inBrojKalkulacije As String, inCijena As String)

        ' Draws one label of layout 1 inside inRectToPrint.DrawRec, in bands stacked by tenths of
        ' its height: company 1, barcode 3, code and calculation number side by side 1, article
        ' name 2, price 3. A 200x100 label gives bands 10, 30, 10, 20 and 30 high at Y offsets 0,
        ' 10, 40, 50 and 70. Each text gets a font fitted to its own band, and the font is
        ' disposed after drawing. The outer frame is drawn last so it stays on top of the fills.
        Try
            'RECTANGLES: BACKGROUND
            '---------------------------------------------------------------------------------------
            Dim Rec_NazivTvrtke As New Rectangle(inRectToPrint.DrawRec.X, inRectToPrint.DrawRec.Y, inRectToPrint.DrawRec.Width, inRectToPrint.DrawRec.Height / 10)
            ' Each division gives a fractional value that becomes an Integer by rounding to even
            ' on .5. For example, a height of 105 gives a company band of 10 (10.5 rounds to 10)
            ' and a barcode band of 32 (31.5 rounds to 32), so a band can differ by one from its
            ' exact tenth.
            Dim Rec_BarCode As New Rectangle(inRectToPrint.DrawRec.X, Rec_NazivTvrtke.Y + Rec_NazivTvrtke.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            'red 3 - kupac + datum 
            Dim Rec_Sifra As New Rectangle(inRectToPrint.DrawRec.X, Rec_BarCode.Y + Rec_BarCode.Height, inRectToPrint.DrawRec.Width / 2, inRectToPrint.DrawRec.Height / 10)
            ' Right half of the code row, starting where the left half ends. For a width of 201,
            ' both halves are 100 wide (100.5 rounds to 100), leaving one unit uncovered at the
            ' right edge.
            Dim Rec_BrKalk As New Rectangle(inRectToPrint.DrawRec.X + Rec_Sifra.Width, Rec_BarCode.Y + Rec_BarCode.Height, inRectToPrint.DrawRec.Width / 2, inRectToPrint.DrawRec.Height / 10)
            'red 3 - artikl naziv
            Dim Rec_NazivArtikla As New Rectangle(inRectToPrint.DrawRec.X, Rec_Sifra.Y + Rec_Sifra.Height, inRectToPrint.DrawRec.Width, 2 * inRectToPrint.DrawRec.Height / 10)
            'red 4 - cijena + jedinica mjere 
            Dim Rec_Cijena As New Rectangle(inRectToPrint.DrawRec.X, Rec_NazivArtikla.Y + Rec_NazivArtikla.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            '---------------------------------------------------------------------------------------

            'NAZIV PRODAJNO MJESTA - kao naslov - FIRME
            '---------------------------------------------------------------------------------------
            Dim font As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, inTvrtka, Rec_NazivTvrtke, v_config_Naljepnica_FONT_Normal, 20)
            ' The order is fill, border, then text, so the gray band does not cover the name.
            e.Graphics.FillRectangle(Brush_NazivTvrtke, Rec_NazivTvrtke)
            e.Graphics.DrawRectangle(Pen_Border, Rec_NazivTvrtke)
            e.Graphics.DrawString(inTvrtka, font, Brushes.Black, Rec_NazivTvrtke, strFormat_CENTERED)
            '---------------------------------------------------------------------------------------

            'BAR kod - slika s pripadnim BROJEM 
            '------------------------------------------------------------------------------------
            If inBarCode <> "" Then
                ' The one shared barcode control is set up again for every label: its data, a
                ' width of the band width minus 8, and the band height. Its bitmap bytes become an
                ' Image that is drawn and then disposed. An empty code leaves the whole band
                ' blank.
                Dim pnt As Point

                BarCodeObj.BarcodeData = inBarCode
                BarCodeObj.Width = Rec_BarCode.Width - 8
                BarCodeObj.Height = Rec_BarCode.Height
                BarCodeObj.BarcodeWidthMilli = BarCodeObj.BarcodeWidthMilli
                BarCodeObj.BarcodeHeightMilli = BarCodeObj.BarcodeHeightMilli

                Dim img_BarCode As Image
                ' Both centring offsets subtract the band size from itself and come to 0. The
                ' image is therefore drawn at the band's top-left corner at its own size, not
                ' scaled to the band.
                pnt = New Point(Rec_BarCode.X + (Rec_BarCode.Width - Rec_BarCode.Width) / 2, Rec_BarCode.Y + (Rec_BarCode.Height - Rec_BarCode.Height) / 2)
                img_BarCode = mod_PUBLIC_FUNCTIONS.mod_public_Convert_ByteArray_To_Image(BarCodeObj.GetImageBMP())
                e.Graphics.DrawImage(img_BarCode, pnt)
                img_BarCode.Dispose()
            End If
            '------------------------------------------------------------------------------------

            ' SIFRA ARTIKLA
            '------------------------------------------------------------------------------------
            Dim font_SIFRA As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, "  " & str_PRINT_SIFRA & " " & inSifra, Rec_Sifra, v_config_Naljepnica_FONT_Normal, 20)
            ' The same string is used for fitting and for drawing: two leading spaces, the
            ' str_PRINT_SIFRA caption, a space and the code, left-aligned in the left half of the
            ' code row.
            e.Graphics.DrawString("  " & str_PRINT_SIFRA & " " & inSifra, font_SIFRA, Brushes.Black, Rec_Sifra, strFormat_LEFT)
            '------------------------------------------------------------------------------------

            'BROJ KALKULACIJE
            '---
            If inBrojKalkulacije <> "" Then
                ' Drawn only when a calculation text is given. The list and single-article
                ' handlers pass an empty string, so for them this cell stays blank. The two
                ' trailing spaces count under MeasureTrailingSpaces and move the right-aligned
                ' text inward.
                Dim font_KALKULACIJA As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, str_PRINT_KALK & " " & inBrojKalkulacije & "  ", Rec_BrKalk, v_config_Naljepnica_FONT_Normal, 20)
                e.Graphics.DrawString(str_PRINT_KALK & " " & inBrojKalkulacije & "  ", font_KALKULACIJA, Brushes.Black, Rec_BrKalk, strFormat_RIGHT)
                font_KALKULACIJA.Dispose()
            End If

            'NAZIV ARTIKLA
            '------------------------------------------------------------------------------------
            Dim font_NazivArtikla As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, " " & inNazivArtikla, Rec_NazivArtikla, v_config_Naljepnica_FONT_Normal, 20)
            ' The name gets one leading space. To stay on one line in its 2/10 band, it may shrink
            ' as far as size 3.
            e.Graphics.DrawString(" " & inNazivArtikla, font_NazivArtikla, Brushes.Black, Rec_NazivArtikla, strFormat_LEFT)
            '------------------------------------------------------------------------------------

            'CIJENA 
            '------------------------------------------------------------------------------------
            Dim str_final_TEXT As String = inCijena & " " & "EUR " & inJMJ & " "                                        'JMJ naljepnice
            ' The price line is the price, EUR and the ar_jmj unit, with a trailing space. It uses
            ' the bold base font with a cap of 50, so it can grow well beyond the other texts,
            ' which are capped at 20.
            Dim font_cijena As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, str_final_TEXT, Rec_Cijena, v_config_Naljepnica_FONT_Bold, 50)

            e.Graphics.FillRectangle(Brush_Cijena, Rec_Cijena)
            e.Graphics.DrawRectangle(Pens.Black, Rec_Cijena)

            e.Graphics.DrawString(str_final_TEXT, font_cijena, Brushes.Black, Rec_Cijena, strFormat_RIGHT)
            ' Every fitted font is disposed here; font_KALKULACIJA was already disposed inside its
            ' own block.
            font.Dispose()
            font_SIFRA.Dispose()
            font_NazivArtikla.Dispose()
            font_cijena.Dispose()
            '------------------------------------------------------------------------------------

            ' FRAME FOR LABELs
            e.Graphics.DrawRectangle(Pen_Border, inRectToPrint.DrawRec)

        Catch ex As Exception
            ' The error is logged and swallowed, so the page handler still moves the cursor on,
            ' and this slot may be left partly drawn.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565407" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same band geometry and text fitting as TIP_1, but without the gray fills and band
    ''' borders. The price is written as the price, EUR/ and the unit, and the outer frame is the
    ''' only line drawn.
    ''' </summary>
    Private Sub Print_Naljepnica_TIP_2(e As PrintPageEventArgs, inRectToPrint As cls_print_RECTANGLE, inTvrtka As String, inBarCode As String, inNazivArtikla As String,
                                       inSifra As String, inJMJ As String, inBrojKalkulacije As String, inCijena As String)

        Try
            'RECTANGLES: BACKGROUND
            '------------------------------------------------------------------------------------
            Dim Rec_NazivTvrtke As New Rectangle(inRectToPrint.DrawRec.X, inRectToPrint.DrawRec.Y, inRectToPrint.DrawRec.Width, inRectToPrint.DrawRec.Height / 10)
            Dim Rec_BarCode As New Rectangle(inRectToPrint.DrawRec.X, Rec_NazivTvrtke.Y + Rec_NazivTvrtke.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            'red 3 - kupac + datum 
            Dim Rec_Sifra As New Rectangle(inRectToPrint.DrawRec.X, Rec_BarCode.Y + Rec_BarCode.Height, inRectToPrint.DrawRec.Width / 2, inRectToPrint.DrawRec.Height / 10)
            Dim Rec_BrKalk As New Rectangle(inRectToPrint.DrawRec.X + Rec_Sifra.Width, Rec_BarCode.Y + Rec_BarCode.Height, inRectToPrint.DrawRec.Width / 2, inRectToPrint.DrawRec.Height / 10)
            'red 3 - artikl naziv
            Dim Rec_NazivArtikla As New Rectangle(inRectToPrint.DrawRec.X, Rec_Sifra.Y + Rec_Sifra.Height, inRectToPrint.DrawRec.Width, 2 * inRectToPrint.DrawRec.Height / 10)
            'red 4 - cijena + jedinica mjere 
            Dim Rec_Cijena As New Rectangle(inRectToPrint.DrawRec.X, Rec_NazivArtikla.Y + Rec_NazivArtikla.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            '---------------------------------------------------------------------------------------

            'NAZIV PRODAJNO MJESTA - kao naslov - FIRME
            '--------------------------------------------------------------------
            Dim font As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, inTvrtka, Rec_NazivTvrtke, v_config_Naljepnica_FONT_Normal, 20)
            ' No fill or border here; only the centred company name is drawn in its band.
            e.Graphics.DrawString(inTvrtka, font, Brushes.Black, Rec_NazivTvrtke, strFormat_CENTERED)
            '--------------------------------------------------------------------

            'BAR kod - slika s pripadnim BROJEM 
            '------------------------------------------------------------------------------------
            If inBarCode <> "" Then
                Dim pnt As Point

                BarCodeObj.BarcodeData = inBarCode
                BarCodeObj.Width = Rec_BarCode.Width - 8
                BarCodeObj.Height = Rec_BarCode.Height
                BarCodeObj.BarcodeWidthMilli = BarCodeObj.BarcodeWidthMilli
                BarCodeObj.BarcodeHeightMilli = BarCodeObj.BarcodeHeightMilli

                Dim img_BarCode As Image
                pnt = New Point(Rec_BarCode.X + (Rec_BarCode.Width - Rec_BarCode.Width) / 2, Rec_BarCode.Y + (Rec_BarCode.Height - Rec_BarCode.Height) / 2)
                img_BarCode = mod_PUBLIC_FUNCTIONS.mod_public_Convert_ByteArray_To_Image(BarCodeObj.GetImageBMP())
                e.Graphics.DrawImage(img_BarCode, pnt)
                img_BarCode.Dispose()
            End If
            '------------------------------------------------------------------------------------

            ' SIFRA ARTIKLA
            '------------------------------------------------------------------------------------
            Dim font_SIFRA As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, "  " & str_PRINT_SIFRA & " " & inSifra, Rec_Sifra, v_config_Naljepnica_FONT_Normal, 20)
            e.Graphics.DrawString("  " & str_PRINT_SIFRA & " " & inSifra, font_SIFRA, Brushes.Black, Rec_Sifra, strFormat_LEFT)
            '------------------------------------------------------------------------------------

            ' BROJ KALKULACIJE
            '------------------------------------------------------------------------------------
            If inBrojKalkulacije <> "" Then
                Dim font_KALKULACIJA As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, str_PRINT_KALK & " " & inBrojKalkulacije & "  ", Rec_BrKalk, v_config_Naljepnica_FONT_Normal, 20)
                e.Graphics.DrawString(str_PRINT_KALK & " " & inBrojKalkulacije & "  ", font_KALKULACIJA, Brushes.Black, Rec_BrKalk, strFormat_RIGHT)
                font_KALKULACIJA.Dispose()
            End If
            '------------------------------------------------------------------------------------

            'NAZIV ARTIKLA 
            '------------------------------------------------------------------------------------
            Dim font_NazivArtikla As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, " " & inNazivArtikla, Rec_NazivArtikla, v_config_Naljepnica_FONT_Normal, 20)
            e.Graphics.DrawString(" " & inNazivArtikla, font_NazivArtikla, Brushes.Black, Rec_NazivArtikla, strFormat_LEFT)
            '------------------------------------------------------------------------------------

            'CIJENA 
            '------------------------------------------------------------------------------------
            Dim str_final_TEXT As String = inCijena & " " & "EUR/ " & inJMJ & " "                                       'JMJ naljepnice
            ' The price is fitted in bold up to size 50 into the bottom 3/10 band and
            ' right-aligned on a plain background.
            Dim font_cijena As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, str_final_TEXT, Rec_Cijena, v_config_Naljepnica_FONT_Bold, 50)
            e.Graphics.DrawString(str_final_TEXT, font_cijena, Brushes.Black, Rec_Cijena, strFormat_RIGHT)
            font.Dispose()
            font_SIFRA.Dispose()
            font_NazivArtikla.Dispose()
            font_cijena.Dispose()

            ' FRAME FOR LABELs
            e.Graphics.DrawRectangle(Pen_Border, inRectToPrint.DrawRec)
            '--------------------------------------------------------------------

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565408" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Layout with a split top. The left half of the upper 4/10 holds the code text and the right
    ''' half holds the barcode. Below them, a full-width 3/10 band holds the article name, and the
    ''' bottom 3/10 band holds the price on a gray, bordered background. Go by position, not by the
    ''' variable names: Rec_NazivArtikla receives the code and Rec_Sifra the article name. The
    ''' company and calculation-number parameters are not drawn. A 200x100 label gives cells 100x40
    ''' at (0,0) and (100,0), then bands 200x30 at Y 40 and 70.
    ''' </summary>
    Private Sub Print_Naljepnica_TIP_3(e As PrintPageEventArgs, inRectToPrint As cls_print_RECTANGLE, inTvrtka As String, inBarCode As String, inNazivArtikla As String,
                                       inSifra As String, inJMJ As String, inBrojKalkulacije As String, inCijena As String)
        Try
            'RECTANGLES: BACKGROUND - 2 field va small jedan iznad drugoome, pa veliki bar i pa dole cijena
            '--------------------------------------------------------------------
            Dim Rec_NazivArtikla As New Rectangle(inRectToPrint.DrawRec.X, inRectToPrint.DrawRec.Y, inRectToPrint.DrawRec.Width / 2, 4 * inRectToPrint.DrawRec.Height / 10)
            Dim Rec_BarCode As New Rectangle(inRectToPrint.DrawRec.X + (inRectToPrint.DrawRec.Width / 2), inRectToPrint.DrawRec.Y, inRectToPrint.DrawRec.Width / 2, 4 * inRectToPrint.DrawRec.Height / 10)
            Dim Rec_Sifra As New Rectangle(inRectToPrint.DrawRec.X, Rec_NazivArtikla.Y + Rec_NazivArtikla.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            Dim Rec_Cijena As New Rectangle(inRectToPrint.DrawRec.X, Rec_Sifra.Y + Rec_Sifra.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            '--------------------------------------------------------------------

            Dim font_NazivArtikla As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, " " & inNazivArtikla, Rec_Sifra, v_config_Naljepnica_FONT_Normal, 20)
            ' The code font is capped below the name font: subtract 2 from sizes under 10, 4 from
            ' sizes under 14, and 7 otherwise. Fitted name sizes of 20, 12, 8 and 4 give caps of
            ' 13, 8, 6 and 2. A cap of 2 is under the fitter's floor, so the fitter returns size 3
            ' for the code.
            Dim fontSmall As Integer
            If font_NazivArtikla.Size < 10 Then
                fontSmall = font_NazivArtikla.Size - 2
            ElseIf font_NazivArtikla.Size < 14 Then
                fontSmall = font_NazivArtikla.Size - 4
            Else
                fontSmall = font_NazivArtikla.Size - 7
            End If

            ' Fitted on the spaced caption alone; the code value is appended only in the
            ' DrawString call further down.
            Dim font_SIFRA As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, "  " & str_PRINT_SIFRA & " ", Rec_NazivArtikla, v_config_Naljepnica_FONT_Normal, fontSmall)
            Dim str_final_TEXT As String = inCijena & " " & "EUR/ " & inJMJ & " "                                        'JMJ naljepnice
            Dim font_cijena As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, str_final_TEXT, Rec_Cijena, v_config_Naljepnica_FONT_Bold, 50)
            'BAR kod - slika s pripadnim BROJEM 
            '------------------------------------------------------------------------------------
            If inBarCode <> "" Then
                Dim pnt As Point

                BarCodeObj.BarcodeData = inBarCode
                BarCodeObj.Width = Rec_BarCode.Width - 8
                BarCodeObj.Height = Rec_BarCode.Height
                BarCodeObj.BarcodeWidthMilli = BarCodeObj.BarcodeWidthMilli
                BarCodeObj.BarcodeHeightMilli = BarCodeObj.BarcodeHeightMilli

                Dim img_BarCode As Image
                pnt = New Point(Rec_BarCode.X + (Rec_BarCode.Width - Rec_BarCode.Width) / 2, Rec_BarCode.Y + (Rec_BarCode.Height - Rec_BarCode.Height) / 2)
                img_BarCode = mod_PUBLIC_FUNCTIONS.mod_public_Convert_ByteArray_To_Image(BarCodeObj.GetImageBMP())
                e.Graphics.DrawImage(img_BarCode, pnt)
                img_BarCode.Dispose()
            End If
            '------------------------------------------------------------------------------------
            e.Graphics.DrawString("  " & str_PRINT_SIFRA & " " & inSifra, font_SIFRA, Brushes.Black, Rec_NazivArtikla, strFormat_LEFT)
            e.Graphics.DrawString(" " & inNazivArtikla, font_NazivArtikla, Brushes.Black, Rec_Sifra, strFormat_LEFT)
            ' The gray fill goes first, then the border, then the price text, in the same order as
            ' in TIP_1.
            e.Graphics.FillRectangle(Brush_Cijena, Rec_Cijena)
            e.Graphics.DrawRectangle(Pens.Black, Rec_Cijena)
            e.Graphics.DrawString(str_final_TEXT, font_cijena, Brushes.Black, Rec_Cijena, strFormat_RIGHT)
            font_SIFRA.Dispose()
            font_NazivArtikla.Dispose()
            font_cijena.Dispose()
            ' FRAME FOR LABELs
            e.Graphics.DrawRectangle(Pen_Border, inRectToPrint.DrawRec)
            '------------------------

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565409" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same geometry, fonts and drawing order as TIP_3, except that the price band has no
    ''' gray fill or border.
    ''' </summary>
    Private Sub Print_Naljepnica_TIP_4(e As PrintPageEventArgs, inRectToPrint As cls_print_RECTANGLE, inTvrtka As String, inBarCode As String, inNazivArtikla As String,
                                       inSifra As String, inJMJ As String, inBrojKalkulacije As String, inCijena As String)

        Try
            'RECTANGLES: BACKGROUND - 2 field va small jedan iznad drugoome, pa veliki bar i pa dole cijena
            '--------------------------------------------------------------------
            Dim Rec_NazivArtikla As New Rectangle(inRectToPrint.DrawRec.X, inRectToPrint.DrawRec.Y, inRectToPrint.DrawRec.Width / 2, 4 * inRectToPrint.DrawRec.Height / 10)
            Dim Rec_BarCode As New Rectangle(inRectToPrint.DrawRec.X + (inRectToPrint.DrawRec.Width / 2), inRectToPrint.DrawRec.Y, inRectToPrint.DrawRec.Width / 2, 4 * inRectToPrint.DrawRec.Height / 10)
            Dim Rec_Sifra As New Rectangle(inRectToPrint.DrawRec.X, Rec_NazivArtikla.Y + Rec_NazivArtikla.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            Dim Rec_Cijena As New Rectangle(inRectToPrint.DrawRec.X, Rec_Sifra.Y + Rec_Sifra.Height, inRectToPrint.DrawRec.Width, 3 * inRectToPrint.DrawRec.Height / 10)
            '--------------------------------------------------------------------

            Dim font_NazivArtikla As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, " " & inNazivArtikla, Rec_Sifra, v_config_Naljepnica_FONT_Normal, 20)
            ' Uses the same size steps as TIP_3, so both layouts shrink the code line the same way
            ' for a given name size.
            Dim fontSmall As Integer
            If font_NazivArtikla.Size < 10 Then
                fontSmall = font_NazivArtikla.Size - 2
            ElseIf font_NazivArtikla.Size < 14 Then
                fontSmall = font_NazivArtikla.Size - 4
            Else
                fontSmall = font_NazivArtikla.Size - 7
            End If

            Dim font_SIFRA As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, "  " & str_PRINT_SIFRA & " ", Rec_NazivArtikla, v_config_Naljepnica_FONT_Normal, fontSmall)
            Dim str_final_TEXT As String = inCijena & " " & "EUR/ " & inJMJ & " "                                        'JMJ naljepnice
            Dim font_cijena As Font = mod_public_GetBestLabelFont_ToFit(e.Graphics, str_final_TEXT, Rec_Cijena, v_config_Naljepnica_FONT_Bold, 50)
            'BAR kod - slika s pripadnim BROJEM 
            '------------------------------------------------------------------------------------
            If inBarCode <> "" Then
                Dim pnt As Point

                BarCodeObj.BarcodeData = inBarCode
                BarCodeObj.Width = Rec_BarCode.Width - 8
                BarCodeObj.Height = Rec_BarCode.Height
                BarCodeObj.BarcodeWidthMilli = BarCodeObj.BarcodeWidthMilli
                BarCodeObj.BarcodeHeightMilli = BarCodeObj.BarcodeHeightMilli

                Dim img_BarCode As Image
                pnt = New Point(Rec_BarCode.X + (Rec_BarCode.Width - Rec_BarCode.Width) / 2, Rec_BarCode.Y + (Rec_BarCode.Height - Rec_BarCode.Height) / 2)
                img_BarCode = mod_PUBLIC_FUNCTIONS.mod_public_Convert_ByteArray_To_Image(BarCodeObj.GetImageBMP())
                e.Graphics.DrawImage(img_BarCode, pnt)
                img_BarCode.Dispose()
            End If
            '------------------------------------------------------------------------------------
            e.Graphics.DrawString("  " & str_PRINT_SIFRA & " " & inSifra, font_SIFRA, Brushes.Black, Rec_NazivArtikla, strFormat_LEFT)
            e.Graphics.DrawString(" " & inNazivArtikla, font_NazivArtikla, Brushes.Black, Rec_Sifra, strFormat_LEFT)
            ' The price is plain right-aligned text; without TIP_3's fill and border, the outer
            ' frame drawn next is the only line around it.
            e.Graphics.DrawString(str_final_TEXT, font_cijena, Brushes.Black, Rec_Cijena, strFormat_RIGHT)
            font_SIFRA.Dispose()
            font_NazivArtikla.Dispose()
            font_cijena.Dispose()
            ' FRAME FOR LABELs
            e.Graphics.DrawRectangle(Pen_Border, inRectToPrint.DrawRec)

        Catch ex As Exception
            ' The error is logged and swallowed; the calling page handler continues with the next
            ' slot.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200565410" & vbNewLine & ex.ToString)
        End Try

    End Sub
    '--------------------------------

End Module
