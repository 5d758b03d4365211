''' <summary>
''' Carries font settings for the touch screen's article grids as a serializable set of public
''' fields, with one size, bold flag and font name for each grid layout named in the field. No
''' defaults are assigned, so any value never set stays 0, False or Nothing.
''' </summary>
<Serializable()> Public Class cls_settings_touch_grupe_artikli_fonts
    ''' <summary>
    ''' Each layout repeats the same size, bold and name triple. Because the class is serializable,
    ''' renaming or removing a field changes which stored values can be read back, so add new
    ''' layouts as new triples.
    ''' </summary>
    Public Articlematrix_05_X_04_FontSize As Integer
    Public Articlematrix_05_X_04_FontBold As Boolean
    Public Articlematrix_05_X_04_FontName As String
    Public Articlematrix_06_X_04_FontSize As Integer
    Public Articlematrix_06_X_04_FontBold As Boolean
    Public Articlematrix_06_X_04_FontName As String
    Public Articlematrix_06_X_05_FontSize As Integer
    Public Articlematrix_06_X_05_FontBold As Boolean
    Public Articlematrix_06_X_05_FontName As String
    Public Articlematrix_07_X_05_FontSize As Integer
    Public Articlematrix_07_X_05_FontBold As Boolean
    Public Articlematrix_07_X_05_FontName As String
    Public Articlematrix_07_X_06_FontSize As Integer
    Public Articlematrix_07_X_06_FontBold As Boolean
    Public Articlematrix_07_X_06_FontName As String
    Public Articlematrix_07_X_07_FontSize As Integer
    Public Articlematrix_07_X_07_FontBold As Boolean
    Public Articlematrix_07_X_07_FontName As String
    Public Articlematrix_07_X_08_FontSize As Integer
    Public Articlematrix_07_X_08_FontBold As Boolean
    Public Articlematrix_07_X_08_FontName As String
    Public Articlematrix_07_X_09_FontSize As Integer
    Public Articlematrix_07_X_09_FontBold As Boolean
    Public Articlematrix_07_X_09_FontName As String
    Public Articlematrix_08_X_09_FontSize As Integer
    Public Articlematrix_08_X_09_FontBold As Boolean
    Public Articlematrix_08_X_09_FontName As String
    Public Articlematrix_09_X_09_FontSize As Integer
    Public Articlematrix_09_X_09_FontBold As Boolean
    Public Articlematrix_09_X_09_FontName As String
    Public Articlematrix_10_X_09_FontSize As Integer
    Public Articlematrix_10_X_09_FontBold As Boolean
    Public Articlematrix_10_X_09_FontName As String
    ''' <summary>
    ''' Last layout in the set. A size left at 0 means it was never assigned, and passing 0 to a
    ''' Font constructor throws.
    ''' </summary>
    Public Articlematrix_10_X_10_FontSize As Integer
    Public Articlematrix_10_X_10_FontBold As Boolean
    Public Articlematrix_10_X_10_FontName As String
End Class
