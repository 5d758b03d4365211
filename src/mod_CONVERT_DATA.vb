Imports System.Globalization

''' <summary>
''' Conversions between database values and program values. An empty database value (DBNull or
''' Nothing) becomes "" for text, 0 for amounts, -1 for whole numbers (ids), a year-1 Date and False.
''' Towards the database, -1, Nothing and a year-1 Date become DBNull. Number texts are read with the
''' current culture (hr-HR: decimal comma, dot for thousands), and if that fails with the invariant one.
''' </summary>
Public Module mod_CONVERT_DATA

    Private Function IsEmptyDbValue(ByVal inValue As Object) As Boolean
        Return inValue Is Nothing OrElse TypeOf inValue Is DBNull
    End Function

    '---------------------------------------------------------------------------------------------
    ' DB -> APP
    '---------------------------------------------------------------------------------------------
    Public Function mod_convert_data_DB_To_APP_Get_TEXT(ByVal inValue As Object) As String
        If IsEmptyDbValue(inValue) Then Return ""
        Return CStr(inValue)
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_DOUBLE(ByVal inValue As Object) As Double
        If IsEmptyDbValue(inValue) Then Return 0
        If TypeOf inValue Is String Then Return mod_convert_data_STRING_To_DOUBLE(CStr(inValue))
        If TypeOf inValue Is Boolean Then Return If(CBool(inValue), 1, 0)
        Return Convert.ToDouble(inValue, CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' DBNull gives -1, the "none" marker the program uses for ids (e.g. a line without a VAT id).
    ''' </summary>
    Public Function mod_convert_data_DB_To_APP_Get_INTEGER(ByVal inValue As Object) As Integer
        If IsEmptyDbValue(inValue) Then Return -1
        If TypeOf inValue Is String Then Return mod_convert_data_STRING_To_INTEGER(CStr(inValue))
        If TypeOf inValue Is Boolean Then Return If(CBool(inValue), 1, 0)
        Return CInt(inValue)
    End Function

    ''' <summary>
    ''' DBNull gives the year-1 Date (Nothing), which callers test with .Year = 1.
    ''' </summary>
    Public Function mod_convert_data_DB_To_APP_Get_DATE(ByVal inValue As Object) As Date
        If IsEmptyDbValue(inValue) Then Return Nothing
        If TypeOf inValue Is Date Then Return CDate(inValue)
        If TypeOf inValue Is String Then Return mod_convert_data_STRING_To_DATE(CStr(inValue))
        Return CDate(inValue)
    End Function

    Public Function mod_convert_data_DB_To_APP_Get_BOOLEAN(ByVal inValue As Object) As Boolean
        If IsEmptyDbValue(inValue) Then Return False
        If TypeOf inValue Is Boolean Then Return CBool(inValue)
        If TypeOf inValue Is String Then Return mod_convert_data_STRING_To_BOOLEAN(CStr(inValue))
        Return Convert.ToDouble(inValue, CultureInfo.CurrentCulture) <> 0
    End Function

    '---------------------------------------------------------------------------------------------
    ' APP -> DB (value for a SqlParameter)
    '---------------------------------------------------------------------------------------------
    Public Function mod_convert_data_APP_To_DB_Get_TEXT(ByVal inValue As Object) As Object
        If IsEmptyDbValue(inValue) Then Return DBNull.Value
        Return CStr(inValue)
    End Function

    ''' <summary>
    ''' -1 (not set) goes to the database as NULL. Other values pass unchanged, so an amount with
    ''' decimals sent through here (e.g. a price) keeps them.
    ''' </summary>
    Public Function mod_convert_data_APP_To_DB_Get_INTEGER(ByVal inValue As Object) As Object
        If IsEmptyDbValue(inValue) Then Return DBNull.Value
        If TypeOf inValue Is String Then inValue = mod_convert_data_STRING_To_INTEGER(CStr(inValue))
        If Convert.ToDouble(inValue, CultureInfo.CurrentCulture) = -1 Then Return DBNull.Value
        Return inValue
    End Function

    Public Function mod_convert_data_APP_To_DB_Get_DATE(ByVal inValue As Object) As Object
        If IsEmptyDbValue(inValue) Then Return DBNull.Value
        Dim d As Date
        If TypeOf inValue Is Date Then
            d = CDate(inValue)
        ElseIf TypeOf inValue Is String Then
            d = mod_convert_data_STRING_To_DATE(CStr(inValue))
        Else
            d = CDate(inValue)
        End If
        If d.Year = 1 Then Return DBNull.Value
        Return d
    End Function

    '---------------------------------------------------------------------------------------------
    ' TEXT -> VALUE (typed input, label texts, task files)
    '---------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Empty or unreadable text gives 0. Under hr-HR "1.234,50" and "12,5" give 1234.5 and 12.5.
    ''' </summary>
    Public Function mod_convert_data_STRING_To_DOUBLE(ByVal inText As String) As Double
        If inText Is Nothing OrElse inText.Trim = "" Then Return 0
        Dim result As Double
        If Double.TryParse(inText.Trim, NumberStyles.Any, CultureInfo.CurrentCulture, result) Then Return result
        If Double.TryParse(inText.Trim, NumberStyles.Any, CultureInfo.InvariantCulture, result) Then Return result
        Return 0
    End Function

    ''' <summary>
    ''' Empty or unreadable text gives -1 (not set); a number with decimals is rounded as CInt does.
    ''' </summary>
    Public Function mod_convert_data_STRING_To_INTEGER(ByVal inText As String) As Integer
        If inText Is Nothing OrElse inText.Trim = "" Then Return -1
        Dim result As Integer
        If Integer.TryParse(inText.Trim, NumberStyles.Integer, CultureInfo.CurrentCulture, result) Then Return result
        Dim dbl As Double
        If Double.TryParse(inText.Trim, NumberStyles.Any, CultureInfo.CurrentCulture, dbl) _
            AndAlso dbl >= Integer.MinValue AndAlso dbl <= Integer.MaxValue Then Return CInt(dbl)
        Return -1
    End Function

    ''' <summary>
    ''' Reads "dd.MM.yyyy" and "dd.MM.yyyy HH:mm" as the task files write them; empty or unreadable
    ''' text gives the year-1 Date.
    ''' </summary>
    Public Function mod_convert_data_STRING_To_DATE(ByVal inText As String) As Date
        If inText Is Nothing OrElse inText.Trim = "" Then Return Nothing
        Dim formats() As String = {"dd.MM.yyyy HH:mm:ss", "dd.MM.yyyy HH:mm", "dd.MM.yyyy", "dd.MM.yyyy. HH:mm:ss", "dd.MM.yyyy. HH:mm", "dd.MM.yyyy.",
                                   "d.M.yyyy H:mm:ss", "d.M.yyyy H:mm", "d.M.yyyy", "d.M.yyyy. H:mm:ss", "d.M.yyyy. H:mm", "d.M.yyyy."}
        Dim result As Date
        If Date.TryParseExact(inText.Trim, formats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, result) Then Return result
        If Date.TryParse(inText.Trim, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, result) Then Return result
        If Date.TryParse(inText.Trim, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, result) Then Return result
        Return Nothing
    End Function

    ''' <summary>
    ''' "True"/"False" (as the task files write them), "DA"/"NE", and numbers (non-zero is True).
    ''' </summary>
    Public Function mod_convert_data_STRING_To_BOOLEAN(ByVal inText As String) As Boolean
        If inText Is Nothing OrElse inText.Trim = "" Then Return False
        Dim result As Boolean
        If Boolean.TryParse(inText.Trim, result) Then Return result
        If String.Equals(inText.Trim, "DA", StringComparison.OrdinalIgnoreCase) Then Return True
        If String.Equals(inText.Trim, "NE", StringComparison.OrdinalIgnoreCase) Then Return False
        Return mod_convert_data_STRING_To_DOUBLE(inText) <> 0
    End Function

End Module
