''' <summary>
''' A serializable settings object with licence, distributor, program and company configuration held
''' as public fields, all written and read by serialization as they are. The defaults describe an
''' unregistered state: Enum_Lic_Type.NEREGISTRIRANO, Enum_PROGRAM_TYPE.TOUCH,
''' Enum_KORISNIK_INDEX.BLAGAJNA, source str_USER, var_PROGRAM_USE_SKLADISTE on, and no demo. Each
''' _ENUM field has a _TEXT partner whose default matches it. Distributer and CONFIG strings start
''' empty.
''' </summary>
<Serializable()>
Public Class cls_settings_licence

    Public v_ID As Int32 = 0

    Public var_Distributer_ID As Integer = 0
    Public var_Distributer_Osoba As String = ""
    Public var_Distributer_Tvrtka As String = ""
    Public var_Distributer_OIB As String = ""
    Public var_Distributer_Password As String = ""

    Public var_MAIN_HW_ID_CALCULATED As String = ""
    Public var_MAIN_ACTIVATION_CODE As String = ""
    ''' <summary>
    ''' Assigning Nothing to a Date gives the Date default value rather than a null, so an unset
    ''' date compares equal to that default.
    ''' </summary>
    Public var_MAIN_REGISTRATION_DATE As Date = Nothing
    Public var_MAIN_PROGRAM_TEXT As String = ""

    Public var_LIC_SOURCE As String = str_USER
    Public var_LIC_TYPE_ENUM As Enum_Lic_Type = Enum_Lic_Type.NEREGISTRIRANO
    Public var_LIC_TYPE_TEXT As String = str_NEREGISTRIRANO
    Public var_LIC_DATE_START As Date = Nothing
    Public var_LIC_DATE_END As Date = Nothing
    Public var_ADD_DEMO As Boolean = False
    ''' <summary>
    ''' Both links start at -1.
    ''' </summary>
    Public var_LIC_ID_PREVIOUS As Integer = -1
    Public var_LIC_ID_NEXT As Integer = -1

    Public var_PROGRAM_TYPE_ENUM As Enum_PROGRAM_TYPE = Enum_PROGRAM_TYPE.TOUCH
    Public var_PROGRAM_TYPE_TEXT As String = str_TOUCH
    Public var_PROGRAM_KORISNIK_TYPE_ENUM As Enum_KORISNIK_INDEX = Enum_KORISNIK_INDEX.BLAGAJNA
    Public var_PROGRAM_KORISNIK_TYPE_TEXT As String = str_BLAGAJNA
    ''' <summary>
    ''' The status is a plain Integer starting at 0, and its text starts empty.
    ''' </summary>
    Public var_PROGRAM_STATUS_ENUM As Integer = 0
    Public var_PROGRAM_STATUS_TEXT As String = ""
    Public var_PROGRAM_VERZIJA_TEXT As String = ""
    Public var_PROGRAM_INCLUDE_TEXT As String = ""
    Public var_PROGRAM_USE_SKLADISTE As Boolean = True

    Public str_CONFIG_ObjectType As String = ""
    Public str_CONFIG_ObjectName As String = ""
    Public str_CONFIG_ObjectAddress_Name As String = ""
    Public str_CONFIG_ObjectAddress_Broj As String = ""
    Public str_CONFIG_ObjectPlace_Name As String = ""
    Public str_CONFIG_ObjectPlace_PostanskiBroj As String = ""

    Public str_CONFIG_CompanyName As String = ""
    Public str_CONFIG_CompanyAddress_Name As String = ""
    Public str_CONFIG_CompanyAddress_Broj As String = ""
    Public str_CONFIG_CompanyPlace_Name As String = ""
    Public str_CONFIG_CompanyPlace_PostanskiBroj As String = ""
    Public str_CONFIG_CompanyDirector As String = ""
    Public str_CONFIG_CompanyOIB As String = ""
    Public str_CONFIG_CompanyIBAN As String = ""
    Public str_CONFIG_CompanyTel As String = ""
    Public str_CONFIG_CompanyFax As String = ""

    Public str_CONFIG_Kontakt_Name As String = ""
    Public str_CONFIG_Kontakt_Mob As String = ""
    Public str_CONFIG_Kontakt_Email As String = ""
    ''' <summary>
    ''' This is the only string field without an initializer, so it starts as Nothing rather than
    ''' "".
    ''' </summary>
    Public str_CONFIG_Napomena As String

End Class
