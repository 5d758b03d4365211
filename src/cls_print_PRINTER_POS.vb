' Takes a receipt print request and, unless the interface set in varConfig_PRINTER_POS is COM or
' LPT, stores the print index and three passed objects in fields before starting output. When
' p_print_info names the DRIVER interface, it rebuilds the PrintDocument, page setup dialog and
' three fonts, sets zero margins and the text formats, then calls Print, which raises PrintPage
' into Print_Handler_PRINT. For any other interface it calls Print_Handler_PRINT directly. Any
' exception is written to the error log and not rethrown.
Imports BluePOSM.mod_CONSTANTS
Imports System.Net.Mail
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO


Partial Public Class cls_print_PRINTER_POS
    Private p_print_info As cls_settings_printer_pos_racun
    Private p_serial As System.IO.Ports.SerialPort
    Private p_paralel As cls_print_LPT_API
    Private p_Stream As System.IO.FileStream
    Private p_StreamWriter As System.IO.StreamWriter
    Private v_FONT_INDEX As Integer

    Private BarCodeObj As TechnoRiver.BarcodeDeveloper.BarcodeControl

    Private var_PageMargins As Integer
    Private var_DrawRectangle As Boolean
    Private var_Pen_Rectangle As System.Drawing.Pen
    Private var_e As System.Drawing.Printing.PrintPageEventArgs

    Private Cur_Position_Y As Integer

    Private v_Font_Normal As System.Drawing.Font
    Private v_Font_Bold_1 As System.Drawing.Font
    Private v_Font_Bold_2 As System.Drawing.Font

    Private v_Rect_PAPER_WIDTH As Integer
    Private v_Rect_PAPER_LEFT As Integer

    Private v_Rect_FullLine As System.Drawing.RectangleF

    Private v_Rect_Left As System.Drawing.RectangleF
    Private v_Rect_Right As System.Drawing.RectangleF

    Private v_Rect_Left_Smart As System.Drawing.RectangleF
    Private v_Rect_Right_Smart As System.Drawing.RectangleF

    Private v_Rect_Left_Big As System.Drawing.RectangleF
    Private v_Rect_Right_Small As System.Drawing.RectangleF

    Private v_Rect_3Col_1 As System.Drawing.RectangleF
    Private v_Rect_3Col_2 As System.Drawing.RectangleF
    Private v_Rect_3Col_3 As System.Drawing.RectangleF

    Private v_Rect_4Col_1 As System.Drawing.RectangleF
    Private v_Rect_4Col_2 As System.Drawing.RectangleF
    Private v_Rect_4Col_3 As System.Drawing.RectangleF
    Private v_Rect_4Col_4 As System.Drawing.RectangleF

    Private v_Rect_4_Right_Col_1 As System.Drawing.RectangleF
    Private v_Rect_4_Right_Col_2 As System.Drawing.RectangleF
    Private v_Rect_4_Right_Col_3 As System.Drawing.RectangleF
    Private v_Rect_4_Right_Col_4 As System.Drawing.RectangleF

    Private v_Rect_Image As System.Drawing.RectangleF

    Private v_Rect_ImgAndText_Image As System.Drawing.RectangleF
    Private v_Rect_ImgAndText_Text As System.Drawing.RectangleF

    Private strFormat_CENTERED As System.Drawing.StringFormat
    Private strFormat_LEFT As System.Drawing.StringFormat
    Private strFormat_RIGHT As System.Drawing.StringFormat

    Private WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

    Private PageSetupDialog1 As System.Windows.Forms.PageSetupDialog

    Private var_PrintIndex As mod_CONSTANTS.Enum_PrintIndex

    ''' <summary>
    ''' These three fields are filled from the arguments of StartOption_MAIN_PRINT just before
    ''' printing starts, because a PrintPage event carries no custom arguments of its own.
    ''' </summary>
    Private var_PrintObject As Object
    Private var_PrintObject2 As Object
    Private var_PrintObject3 As Object

    Public Sub StartOption_MAIN_PRINT(ByVal PrintIndex As Enum_PrintIndex, ByVal inPrintObj As Object, ByVal AddParam As Object, ByVal AddParam2 As Object)
        Try
            ' This test reads varConfig_PRINTER_POS, while the branch below reads p_print_info.
            ' With COM or LPT chosen here, nothing is stored and nothing prints.
            If varConfig_PRINTER_POS.CurrentPRINTER_INTERFACE = Enum_PrintInterface.COM Or varConfig_PRINTER_POS.CurrentPRINTER_INTERFACE = Enum_PrintInterface.LPT Then
                Exit Sub
            Else
                var_PrintIndex = PrintIndex
                var_PrintObject = inPrintObj
                var_PrintObject2 = AddParam
                var_PrintObject3 = AddParam2


                If p_print_info.CurrentPRINTER_INTERFACE = Enum_PrintInterface.DRIVER Then

                    var_PageMargins = 0

                    ' Objects left from an earlier call are disposed before being replaced, so
                    ' repeated prints do not pile up print documents or font handles.
                    If PrintDocument1 IsNot Nothing Then PrintDocument1.Dispose()
                    If PageSetupDialog1 IsNot Nothing Then PageSetupDialog1.Dispose()
                    If v_Font_Normal IsNot Nothing Then v_Font_Normal.Dispose()
                    If v_Font_Bold_1 IsNot Nothing Then v_Font_Bold_1.Dispose()
                    If v_Font_Bold_2 IsNot Nothing Then v_Font_Bold_2.Dispose()

                    PrintDocument1 = New System.Drawing.Printing.PrintDocument
                    ' Wiring Print_Handler_PRINT to PrintPage is what makes PrintDocument1.Print
                    ' below draw each page through it.
                    AddHandler PrintDocument1.PrintPage, AddressOf Me.Print_Handler_PRINT

                    PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
                    PageSetupDialog1.Document = PrintDocument1

                    ' The size settings are converted with CSng because the Font constructor takes
                    ' a Single em size.
                    v_Font_Normal = New System.Drawing.Font(p_print_info.WinCurrentPRINTER_FontNormal_NAME, CSng(p_print_info.WinCurrentPRINTER_FontNormal_Size), System.Drawing.FontStyle.Regular)
                    v_Font_Bold_1 = New System.Drawing.Font(p_print_info.WinCurrentPRINTER_FontBold1_NAME, CSng(p_print_info.WinCurrentPRINTER_FontBold1_Size), System.Drawing.FontStyle.Bold)
                    v_Font_Bold_2 = New System.Drawing.Font(p_print_info.WinCurrentPRINTER_FontBold2_NAME, CSng(p_print_info.WinCurrentPRINTER_FontBold2_Size), System.Drawing.FontStyle.Bold)

                    ' Margins are in hundredths of an inch, so 0 lets the receipt use the whole
                    ' printable width.
                    PrintDocument1.DefaultPageSettings.Margins.Left = var_PageMargins
                    PrintDocument1.DefaultPageSettings.Margins.Right = var_PageMargins
                    PrintDocument1.DefaultPageSettings.Margins.Top = var_PageMargins
                    PrintDocument1.DefaultPageSettings.Margins.Bottom = var_PageMargins

                    ' Character trimming cuts text that overflows its rectangle at a character
                    ' rather than at a word boundary.
                    strFormat_CENTERED.Alignment = StringAlignment.Center
                    strFormat_CENTERED.Trimming = StringTrimming.Character

                    strFormat_LEFT.Trimming = StringTrimming.Character

                    strFormat_RIGHT.Trimming = StringTrimming.Character
                    strFormat_RIGHT.Alignment = StringAlignment.Far

                    ' StandardPrintController sends the job without the progress window that the
                    ' default controller shows.
                    PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController

                    ' The dialog's PrinterSettings are the ones of PrintDocument1, since Document
                    ' was assigned above. Setting the name here therefore picks the printer for
                    ' the job.
                    PageSetupDialog1.PrinterSettings.PrinterName = p_print_info.WinCurrentPRINTER_Name

                    ' Print returns only after the handler has finished all pages. PrintPage fires
                    ' once per page until the handler reports no more pages.
                    PrintDocument1.Print()

                 Else 'ostali interface
                    ' On this path the handler runs once, is given Nothing for its event argument,
                    ' and is passed the print object as the sender.
                    Print_Handler_PRINT(inPrintObj, Nothing)
                End If
            End If
        Catch ex As Exception
            ' The log entry is a fixed code prefix followed by the exception text. Callers get no
            ' sign that printing failed.
            mod_log_ErrorFileWrite("403034043044" & vbNewLine + ex.ToString)
        End Try
    End Sub

End Class
