''' <summary>
''' The QR code images the receipt (POS printer) and the A4 invoice print, drawn by ZXing.Net. The
''' rest of mod_QRCODE is in its own file.
''' </summary>
Partial Module mod_QRCODE

    ''' <summary>
    ''' 150 x 150 pixels for the POS printer, which prints the image at its own size.
    ''' </summary>
    Public Function mod_qrcode_Get_IMAGE_FOR_PRINT_POS(ByVal inText As String) As System.Drawing.Image
        Return mod_qrcode_print_Get_Image(inText, 150)
    End Function

    ''' <summary>
    ''' 300 x 300 pixels for the A4 report, which scales it into its image box.
    ''' </summary>
    Public Function mod_qrcode_Get_IMAGE_FOR_PRINT_A4(ByVal inText As String) As System.Drawing.Image
        Return mod_qrcode_print_Get_Image(inText, 300)
    End Function

    Private Function mod_qrcode_print_Get_Image(ByVal inText As String, ByVal inSize As Integer) As System.Drawing.Image
        ' A receipt without a fiscal QR link (e-invoice, not signed) still gets its image, a blank one: the receipt
        ' print builds the image before it knows whether it prints it.
        If String.IsNullOrEmpty(inText) Then
            Dim blank As New System.Drawing.Bitmap(inSize, inSize)
            Using g = System.Drawing.Graphics.FromImage(blank)
                g.Clear(System.Drawing.Color.White)
            End Using
            Return blank
        End If
        Dim qrEncoder_OPTIONS = New ZXing.QrCode.QrCodeEncodingOptions
        qrEncoder_OPTIONS.CharacterSet = "UTF-8"
        qrEncoder_OPTIONS.DisableECI = True
        qrEncoder_OPTIONS.ErrorCorrection = ZXing.QrCode.Internal.ErrorCorrectionLevel.M
        qrEncoder_OPTIONS.Width = inSize
        qrEncoder_OPTIONS.Height = inSize
        qrEncoder_OPTIONS.Margin = 1

        Dim writer = New ZXing.BarcodeWriter
        writer.Options = qrEncoder_OPTIONS
        writer.Format = ZXing.BarcodeFormat.QR_CODE
        Return writer.Write(inText)
    End Function

End Module
