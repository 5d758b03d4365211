''' <summary>
''' Turns a scanned code text into a cls_rest_BARCODE_RESULT holding the code to look up, a quantity
''' and the article row found for it. The main entry picks one of six parsers from the configured
''' parser type. The classic parser passes the text through with quantity 1. The KOLICINA parsers
''' cut an article code and a quantity out of fixed digit positions, but only when the prefix
''' matches, the text has at least 12 characters and BarCode_IsUsed is set. Every parser ends by
''' passing the computed code to modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row, and two helpers
''' map between the parser enum and its display strings.
''' </summary>
Public Module mod_BARCODE

    ''' <summary>
    ''' The configured type is read on every call, so a configuration change applies from the next
    ''' scan; an unrecognised value falls back to the classic parser.
    ''' </summary>
    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_MAIN(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT

        Select Case varConfig_BARCODE_SCANNER.BarCode_Type_Enum
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_CLASSIC
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_CLASSIC(in_CodeText)

            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_1
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_1(in_CodeText)

            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_2
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_2(in_CodeText)

            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_3
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_3(in_CodeText)

            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_4
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_4(in_CodeText)

            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_5
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_5(in_CodeText)

            Case Else
                Return mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_CLASSIC(in_CodeText)

        End Select

    End Function

    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_CLASSIC(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT


        Dim result_obj As New cls_rest_BARCODE_RESULT
        ' If the article lookup throws, the catch returns the object with the code and quantity 1
        ' already set but no Article_Row.
        Try
 
            result_obj.CalculatedBarCode = in_CodeText
            result_obj.Kolicina = 1
            result_obj.Article_Row = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(result_obj.CalculatedBarCode)

            Return result_obj

        Catch ex As Exception

            Return result_obj

        End Try


    End Function

    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_1(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT

        Dim result_obj As New cls_rest_BARCODE_RESULT

        Try
            Dim kolicina_integer As Integer = 0
            Dim kolicina_decimal As Integer = 0
            ' Or and And do not short-circuit, so every test runs; requiring at least 12
            ' characters keeps the highest index read (11) inside the string. A Nothing input
            ' throws here, and the catch returns the unfilled result object.
            If (in_CodeText.StartsWith("28") Or in_CodeText.StartsWith("29")) And in_CodeText.Length >= 12 And varConfig_BARCODE_SCANNER.BarCode_IsUsed Then
                result_obj.CalculatedBarCode = in_CodeText.Substring(0, 6)
                ' Digits 7-8 are the whole part and digits 9-11 the thousandths, while the digit
                ' at index 6 is not read. Since / is floating division, 281234501250 gives code
                ' 281234 and 1 + 250/1000 = 1.25. A non-digit makes CInt throw, and the catch then
                ' returns the result with only CalculatedBarCode set.
                kolicina_integer = CInt(in_CodeText.Substring(7, 2))
                kolicina_decimal = CInt(in_CodeText.Substring(9, 3))
                result_obj.Kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina_integer + (kolicina_decimal / 1000), 3)

                ' A computed quantity of 0 becomes 1, so this branch never hands back quantity 0.
                If result_obj.Kolicina = 0 Then
                    result_obj.Kolicina = 1
                End If

            Else
                result_obj.CalculatedBarCode = in_CodeText
                result_obj.Kolicina = 1
            End If

            result_obj.Article_Row = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(result_obj.CalculatedBarCode)

            Return result_obj

        Catch ex As Exception
            Return result_obj
        End Try

    End Function

    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_2(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT

        Dim result_obj As New cls_rest_BARCODE_RESULT
        Try

            Dim kolicina_integer As Integer = 0
            Dim kolicina_decimal As Integer = 0
            If (in_CodeText.StartsWith("28") Or in_CodeText.StartsWith("29")) And in_CodeText.Length >= 12 And varConfig_BARCODE_SCANNER.BarCode_IsUsed Then

                result_obj.CalculatedBarCode = in_CodeText.Substring(0, 6)
                ' Here three digits at 6-8 form the whole part, so 281234001250 gives code 281234
                ' and 1 + 0.25 = 1.25.
                kolicina_integer = CInt(in_CodeText.Substring(6, 3))
                kolicina_decimal = CInt(in_CodeText.Substring(9, 3))
                result_obj.Kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina_integer + (kolicina_decimal / 1000), 3)

                If result_obj.Kolicina = 0 Then
                    result_obj.Kolicina = 1
                End If


            Else
                result_obj.CalculatedBarCode = in_CodeText
                result_obj.Kolicina = 1
            End If

            result_obj.Article_Row = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(result_obj.CalculatedBarCode)

            Return result_obj

        Catch ex As Exception

            Return result_obj

        End Try


    End Function

    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_3(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT

        Dim result_obj As New cls_rest_BARCODE_RESULT
        Try

            Dim kolicina_integer As Integer = 0

            If (in_CodeText.StartsWith("28") Or in_CodeText.StartsWith("29")) And in_CodeText.Length >= 12 And varConfig_BARCODE_SCANNER.BarCode_IsUsed Then

                ' The code keeps seven characters, and the five digits at 7-11 are all
                ' thousandths: 281234501250 gives code 2812345 and 1250/1000 = 1.25.
                result_obj.CalculatedBarCode = in_CodeText.Substring(0, 7)
                kolicina_integer = CInt(in_CodeText.Substring(7, 5))

                result_obj.Kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina_integer / 1000, 3)
                If result_obj.Kolicina = 0 Then
                    result_obj.Kolicina = 1
                End If
            Else
                result_obj.CalculatedBarCode = in_CodeText
                result_obj.Kolicina = 1
            End If

            result_obj.Article_Row = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(result_obj.CalculatedBarCode)

            Return result_obj

        Catch ex As Exception
            Return result_obj
        End Try

    End Function

    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_4(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT

        Dim result_obj As New cls_rest_BARCODE_RESULT
        Try

            Dim kolicina_integer As Integer = 0


            ' Same layout and arithmetic as KOLICINA_3, but only a 21 prefix takes this branch.
            If in_CodeText.StartsWith("21") And in_CodeText.Length >= 12 And varConfig_BARCODE_SCANNER.BarCode_IsUsed Then
                result_obj.CalculatedBarCode = in_CodeText.Substring(0, 7)
                kolicina_integer = CInt(in_CodeText.Substring(7, 5))
                result_obj.Kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina_integer / 1000, 3)
                If result_obj.Kolicina = 0 Then
                    result_obj.Kolicina = 1
                End If
            Else
                result_obj.CalculatedBarCode = in_CodeText
                result_obj.Kolicina = 1
            End If

            result_obj.Article_Row = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(result_obj.CalculatedBarCode)

            Return result_obj

        Catch ex As Exception
            Return result_obj
        End Try

    End Function

    Public Function mod_barcode_EVENT_HANDLER_BarCodeRecieved_PARSER_KOLICINA_5(ByVal in_CodeText As String) As cls_rest_BARCODE_RESULT

        Dim result_obj As New cls_rest_BARCODE_RESULT
        Try

            Dim kolicina_integer As Integer = 0

            If in_CodeText.StartsWith("28") And in_CodeText.Length >= 12 And varConfig_BARCODE_SCANNER.BarCode_IsUsed Then
                ' The prefix is dropped, and the five digits at 2-6 are converted to an integer,
                ' so their leading zeros vanish from the lookup code: 280012301250 gives code 123
                ' and quantity 1.25.
                Dim plu As String = in_CodeText.Substring(2, 5)
                Dim kolicina As String = in_CodeText.Substring(7, 5)
                Dim plu_int As Integer = CInt(plu)
                Dim kolicina_int As Integer = CInt(kolicina)
                ' When those five digits are all zero, the last five digits become the code with
                ' quantity 1, so 280000000042 gives code 42.
                If plu_int = 0 Then
                    result_obj.CalculatedBarCode = kolicina_int.ToString()
                    result_obj.Kolicina = 1
                Else
                    result_obj.CalculatedBarCode = plu_int.ToString()
                    result_obj.Kolicina = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(kolicina_int / 1000, 3)
                    If result_obj.Kolicina = 0 Then
                        result_obj.Kolicina = 1
                    End If
                End If
            Else
                result_obj.CalculatedBarCode = in_CodeText
                result_obj.Kolicina = 1
            End If

            result_obj.Article_Row = modDjelatnik_Get_ARTIKAL_By_Sifra_Or_BarCode_Row(result_obj.CalculatedBarCode)

            Return result_obj

        Catch ex As Exception
            Return result_obj
        End Try

    End Function

    Public Function GetBarCode_NAME_by_Enum(ByVal in_Enum As Enum_BARCODE_PARSER_TYPE) As String

        ' Any enum value not listed below returns this empty string.
        GetBarCode_NAME_by_Enum = ""

        Select Case in_Enum
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_CLASSIC
                Return str_BARCODE_TYPE_CLASSIC
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_1
                Return str_BARCODE_TYPE_KOLICINA_1
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_2
                Return str_BARCODE_TYPE_KOLICINA_2
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_3
                Return str_BARCODE_TYPE_KOLICINA_3
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_4
                Return str_BARCODE_TYPE_KOLICINA_4
            Case Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_5
                Return str_BARCODE_TYPE_KOLICINA_5
        End Select

    End Function

    Public Function GetBarCode_ENUM_by_Name(ByVal in_Name As String) As Enum_BARCODE_PARSER_TYPE

        ' Any name that matches none of the constants yields BARCODE_CLASSIC, the same fallback
        ' the dispatcher uses.
        GetBarCode_ENUM_by_Name = Enum_BARCODE_PARSER_TYPE.BARCODE_CLASSIC

        Select Case in_Name
            Case str_BARCODE_TYPE_CLASSIC
                Return Enum_BARCODE_PARSER_TYPE.BARCODE_CLASSIC
            Case str_BARCODE_TYPE_KOLICINA_1
                Return Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_1
            Case str_BARCODE_TYPE_KOLICINA_2
                Return Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_2
            Case str_BARCODE_TYPE_KOLICINA_3
                Return Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_3
            Case str_BARCODE_TYPE_KOLICINA_4
                Return Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_4
            Case str_BARCODE_TYPE_KOLICINA_5
                Return Enum_BARCODE_PARSER_TYPE.BARCODE_KOLICINA_5
        End Select

    End Function

End Module
