''' <summary>
''' Colour helpers: the article colour index (ar_color_index) with its name, and the darker and
''' lighter shades the skins derive from their base colours.
''' </summary>
Public Module mod_COLORS

    ''' <summary>
    ''' Stored as an integer with the article. BEZ_BOJE (-1, what an empty colour field saves) has no
    ''' colour: its Color is Color.Empty and its name is "".
    ''' </summary>
    Public Enum Enum_COLOR_INDEX
        BEZ_BOJE = -1
        CRNA = 0
        CRVENA = 1
        PLAVA = 2
        ZELENA = 3
        ZUTA = 4
        NARANCASTA = 5
        LJUBICASTA = 6
        SMEDA = 7
        SIVA = 8
        RUZICASTA = 9
        TIRKIZNA = 10
        MASLINASTA = 11
        BORDO = 12
        TAMNO_PLAVA = 13
        SVIJETLO_ZELENA = 14
    End Enum

    ''' <summary>
    ''' Color.Empty for BEZ_BOJE and for any number the enum does not name.
    ''' </summary>
    Public Function mod_color_Get_COLOR_By_Index(ByVal inIndex As Enum_COLOR_INDEX) As Color
        Select Case inIndex
            Case Enum_COLOR_INDEX.CRNA : Return Color.Black
            Case Enum_COLOR_INDEX.CRVENA : Return Color.Red
            Case Enum_COLOR_INDEX.PLAVA : Return Color.Blue
            Case Enum_COLOR_INDEX.ZELENA : Return Color.Green
            Case Enum_COLOR_INDEX.ZUTA : Return Color.Gold
            Case Enum_COLOR_INDEX.NARANCASTA : Return Color.DarkOrange
            Case Enum_COLOR_INDEX.LJUBICASTA : Return Color.DarkViolet
            Case Enum_COLOR_INDEX.SMEDA : Return Color.SaddleBrown
            Case Enum_COLOR_INDEX.SIVA : Return Color.Gray
            Case Enum_COLOR_INDEX.RUZICASTA : Return Color.DeepPink
            Case Enum_COLOR_INDEX.TIRKIZNA : Return Color.DarkTurquoise
            Case Enum_COLOR_INDEX.MASLINASTA : Return Color.Olive
            Case Enum_COLOR_INDEX.BORDO : Return Color.Maroon
            Case Enum_COLOR_INDEX.TAMNO_PLAVA : Return Color.Navy
            Case Enum_COLOR_INDEX.SVIJETLO_ZELENA : Return Color.LimeGreen
            Case Else : Return Color.Empty
        End Select
    End Function

    Public Function mod_color_Get_COLOR_NAME_By_Index(ByVal inIndex As Enum_COLOR_INDEX) As String
        Select Case inIndex
            Case Enum_COLOR_INDEX.CRNA : Return "Crna"
            Case Enum_COLOR_INDEX.CRVENA : Return "Crvena"
            Case Enum_COLOR_INDEX.PLAVA : Return "Plava"
            Case Enum_COLOR_INDEX.ZELENA : Return "Zelena"
            Case Enum_COLOR_INDEX.ZUTA : Return "Žuta"
            Case Enum_COLOR_INDEX.NARANCASTA : Return "Narančasta"
            Case Enum_COLOR_INDEX.LJUBICASTA : Return "Ljubičasta"
            Case Enum_COLOR_INDEX.SMEDA : Return "Smeđa"
            Case Enum_COLOR_INDEX.SIVA : Return "Siva"
            Case Enum_COLOR_INDEX.RUZICASTA : Return "Ružičasta"
            Case Enum_COLOR_INDEX.TIRKIZNA : Return "Tirkizna"
            Case Enum_COLOR_INDEX.MASLINASTA : Return "Maslinasta"
            Case Enum_COLOR_INDEX.BORDO : Return "Bordo"
            Case Enum_COLOR_INDEX.TAMNO_PLAVA : Return "Tamno plava"
            Case Enum_COLOR_INDEX.SVIJETLO_ZELENA : Return "Svijetlo zelena"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Level 1 to 5 moves each channel 1/6 to 5/6 of the way to black; level 5 is nearly black.
    ''' Alpha is kept. Levels outside 0 to 6 are clipped.
    ''' </summary>
    Public Function mod_color_get_Color_DARKER(ByVal inColor As Color, ByVal inLevel As Integer) As Color
        Dim f As Double = Math.Max(0, Math.Min(6, inLevel)) / 6.0#
        Return Color.FromArgb(inColor.A, CInt(inColor.R * (1 - f)), CInt(inColor.G * (1 - f)), CInt(inColor.B * (1 - f)))
    End Function

    ''' <summary>
    ''' Level 1 to 5 moves each channel 1/6 to 5/6 of the way to white; level 5 is nearly white.
    ''' </summary>
    Public Function mod_color_get_Color_LIGHTER(ByVal inColor As Color, ByVal inLevel As Integer) As Color
        Dim f As Double = Math.Max(0, Math.Min(6, inLevel)) / 6.0#
        Return Color.FromArgb(inColor.A, CInt(inColor.R + (255 - inColor.R) * f), CInt(inColor.G + (255 - inColor.G) * f), CInt(inColor.B + (255 - inColor.B) * f))
    End Function

End Module
