' Serializable email text settings. GetMailSadrzaj joins Sadrzaj and the five DonjiText fields
' into one body and ends it with str_EmailSend_FooterPlavoText, which is reached through the
' mod_LANGUAGE import.
Imports BluePOSM.mod_LANGUAGE
<System.Serializable()> Public Class cls_settings_email_text
    Public Naslov As String
    Public Sadrzaj As String
    Public DonjiText_1 As String
    Public DonjiText_2 As String
    Public DonjiText_3 As String
    Public DonjiText_4 As String
    Public DonjiText_5 As String

    ''' <summary>
    ''' Empty fields are skipped, and so are Nothing fields, since VB compares them equal to "". For
    ''' example, Sadrzaj "Hi" and only DonjiText_2 "Bye" give Hi, a blank line, Bye, two blank
    ''' lines, then the footer.
    ''' </summary>
    Function GetMailSadrzaj() As String
        Dim mailSadrzaj As String = ""

        If Sadrzaj <> "" Then mailSadrzaj += Sadrzaj + vbNewLine + vbNewLine
        If DonjiText_1 <> "" Then mailSadrzaj += DonjiText_1 + vbNewLine
        If DonjiText_2 <> "" Then mailSadrzaj += DonjiText_2 + vbNewLine
        If DonjiText_3 <> "" Then mailSadrzaj += DonjiText_3 + vbNewLine
        If DonjiText_4 <> "" Then mailSadrzaj += DonjiText_4 + vbNewLine
        If DonjiText_5 <> "" Then mailSadrzaj += DonjiText_5 + vbNewLine
        ' The footer is always added, even when every field is empty.
        mailSadrzaj &= vbNewLine + vbNewLine + str_EmailSend_FooterPlavoText

        Return mailSadrzaj
    End Function
End Class
