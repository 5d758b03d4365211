''' <summary>
''' Builds the text for a payment barcode from fourteen fields and renders text as a PDF417 image.
''' Get_BarCode_Text cuts each field to its maximum width, writes the amount as fifteen zero-padded
''' digits in hundredths, and joins the fields in fixed order with line breaks. Get_BarCode_Image
''' encodes whatever text it is given through ZXing.
''' </summary>
Public Class cls_rest_BARCODE_PDF417

    ' greska sa webservicea
    Public var_ERROR As String = ""

    ' NAMJENA - definiranje exportane forme

    Public var_01_zaglavlje As String = ""
    Public var_02_valuta_placanja As String = ""
    ''' <summary>
    ''' Amount in currency units; it is written in hundredths, so 12.5 becomes 000000000001250.
    ''' </summary>
    Public var_03_iznos_placanja As Double = 0
    Public var_04_platitelj_naziv As String = ""
    Public var_05_platitelj_adresa As String = ""
    Public var_06_platitelj_mjesto As String = ""
    Public var_07_primatelj_naziv As String = ""
    Public var_08_primatelj_adresa As String = ""
    Public var_09_primatelj_mjesto As String = ""
    Public var_10_primatelj_iban As String = ""
    Public var_11_primatelj_model_racuna As String = ""
    Public var_12_primatelj_poziv_na_broj As String = ""
    Public var_13_sifra_namjene As String = ""
    Public var_14_opis_placanja As String = ""

    ''' <summary>
    ''' Each field keeps its line even when empty, so fields stay readable by position; the last
    ''' line has no trailing break. Fields start as empty strings, and a field set to Nothing makes
    ''' Get_Corrected_String throw on Length.
    ''' </summary>
    Public Function Get_BarCode_Text() As String

        Dim line_01 As String = Get_Corrected_String(var_01_zaglavlje, 8)
        Dim line_02 As String = Get_Corrected_String(var_02_valuta_placanja, 3)
        Dim line_03 As String = Get_Strucured_Iznos_String(var_03_iznos_placanja, 15)
        Dim line_04 As String = Get_Corrected_String(var_04_platitelj_naziv, 30)
        Dim line_05 As String = Get_Corrected_String(var_05_platitelj_adresa, 27)
        Dim line_06 As String = Get_Corrected_String(var_06_platitelj_mjesto, 27)
        Dim line_07 As String = Get_Corrected_String(var_07_primatelj_naziv, 25)
        Dim line_08 As String = Get_Corrected_String(var_08_primatelj_adresa, 25)
        Dim line_09 As String = Get_Corrected_String(var_09_primatelj_mjesto, 27)
        Dim line_10 As String = Get_Corrected_String(var_10_primatelj_iban, 21)
        Dim line_11 As String = Get_Corrected_String(var_11_primatelj_model_racuna, 4)
        Dim line_12 As String = Get_Corrected_String(var_12_primatelj_poziv_na_broj, 22)
        Dim line_13 As String = Get_Corrected_String(var_13_sifra_namjene, 4)
        Dim line_14 As String = Get_Corrected_String(var_14_opis_placanja, 35)

        Dim string_return As String = ""
        string_return = string_return & line_01 & vbNewLine
        string_return = string_return & line_02 & vbNewLine
        string_return = string_return & line_03 & vbNewLine
        string_return = string_return & line_04 & vbNewLine
        string_return = string_return & line_05 & vbNewLine
        string_return = string_return & line_06 & vbNewLine
        string_return = string_return & line_07 & vbNewLine
        string_return = string_return & line_08 & vbNewLine
        string_return = string_return & line_09 & vbNewLine
        string_return = string_return & line_10 & vbNewLine
        string_return = string_return & line_11 & vbNewLine
        string_return = string_return & line_12 & vbNewLine
        string_return = string_return & line_13 & vbNewLine
        string_return = string_return & line_14

        Return string_return

    End Function
    ''' <summary>
    ''' Text is encoded as UTF-8 with ECI disabled; width 250, height 80 and margin 4 size the
    ''' output.
    ''' </summary>
    Public Function Get_BarCode_Image(in_text As String) As System.Drawing.Image

        Dim qrEncoder_OPTIONS = New ZXing.QrCode.QrCodeEncodingOptions
        qrEncoder_OPTIONS.DisableECI = True
        qrEncoder_OPTIONS.CharacterSet = "UTF-8"
        qrEncoder_OPTIONS.Width = 250
        qrEncoder_OPTIONS.Height = 80
        qrEncoder_OPTIONS.Margin = 4
        qrEncoder_OPTIONS.DisableECI = True
        qrEncoder_OPTIONS.GS1Format = True

        Dim writer = New ZXing.BarcodeWriter
        writer.Options = qrEncoder_OPTIONS
        writer.Format = ZXing.BarcodeFormat.PDF_417
        ' https://github.com/zxing/zxing/wiki/Barcode-Contents
        ' https://github.com/zxing/zxing/blob/master/com.google.zxing.client.j2se/src/com/google/zxing/client/j2se/CommandLineRunner.java

        Dim result As System.Drawing.Bitmap
        ' The writer's bitmap is copied into a new Bitmap and then disposed by Using, so the
        ' returned image belongs to the caller, who must dispose it.
        Using source_image = writer.Write(in_text)
            result = New System.Drawing.Bitmap(source_image)
        End Using

        Return result

    End Function

    ''' <summary>
    ''' Longer strings are cut to their first max_width characters, e.g. 'ABCDEFGHIJ' at 8 gives
    ''' 'ABCDEFGH'; shorter ones come back unpadded.
    ''' </summary>
    Private Function Get_Corrected_String(in_string As String, max_width As Integer) As String

        If in_string.Length > max_width Then

            ' NAMJENA - obrezivanje stringa prema potrebi
            in_string = in_string.Substring(0, max_width)
        End If

        Return in_string
    End Function

    Private Function Get_Strucured_Iznos_String(in_value As Double, max_width As Integer) As String

        ' Example: 1234.5 gives "1,234.50", then "123450", then "000000000123450". The invariant
        ' culture supplies "," and "."; both are removed, so the result is in hundredths.
        Dim string_return As String = in_value.ToString("####,##0.00", System.Globalization.CultureInfo.InvariantCulture)

        ' NAMJENA - uklanjanje separatora za disanje teksta
        string_return = string_return.Replace(",", "")
        string_return = string_return.Replace(".", "")

        ' NAMJENA - dodavanje lijeve nule do tražene duljine
        Do While string_return.Length < 15
            ' Padding stops at 15 characters; zero gives '0.00', then '000', then fifteen zeros,
            ' and a longer value is left as is.
            string_return = "0" + string_return
        Loop

        Return string_return
    End Function


End Class
