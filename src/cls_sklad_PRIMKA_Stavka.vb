''' <summary>
''' Holds one line item of a PRIMKA document as plain public fields: the owning document's ID, the
''' article object, and groups of tax-group and price values under the Nab, Ukupno, Old, Kalk and
''' Zaduzenje prefixes. The class does no calculation, so callers fill and read the fields directly
''' and must keep any relation between the groups themselves. The constructor that takes an article
''' puts every group into a defined starting state, with -1 for the three PDV group IDs and empty
''' strings for their names. The parameterless constructor leaves the .NET defaults instead.
''' </summary>
Public Class cls_sklad_PRIMKA_Stavka
    '-----------------------------------------------------------------------------------------------------------
    '   VARIJABLE
    '-----------------------------------------------------------------------------------------------------------
    Public ID As Integer
    ''' <summary>
    ''' Neither constructor assigns ID or Primka_ID, so both stay 0 until the caller sets them.
    ''' </summary>
    Public Primka_ID As Integer
    ''' <summary>
    ''' Set only by the constructor that takes an article. After the parameterless constructor it is
    ''' Nothing, so code reading ArtikalObj members needs an object built the other way or filled in
    ''' afterwards.
    ''' </summary>
    Public ArtikalObj As cls_osn_ARTIKAL_Item
    '-----------------------------------------------------------------------------------------------------------
    '   NABAVNA CIJENA
    '-----------------------------------------------------------------------------------------------------------
    'POSTOTAK PDV-A
    Public Nab_PDV_Grupa_ID As Integer
    ''' <summary>
    ''' Each of the three PDV groups (Nab, Old, Kalk) has the same ID, Name and Postotak triple. The
    ''' constructor keeps the triple consistent by setting -1, "" and 0 together.
    ''' </summary>
    Public Nab_PDV_Grupa_Name As String
    Public Nab_PDV_Grupa_Postotak As Double
    ''' <summary>
    ''' Nab_Kolicina is the only quantity field in the class. The Ukupno and Zaduzenje values are
    ''' stored here and never derived from it inside this class.
    ''' </summary>
    Public Nab_Kolicina As Double
    '-------------
    Public Nab_Zavisni_Trosak As Double

    Public Nab_Osnovna_VPC As Double
    Public Nab_Rabat As Double
    Public Nab_VPC As Double
    Public Nab_MPC As Double
    '-----------------------------------------------------------------------------------------------------------
    '   UKUPNO VREDNOST U DUG
    '-----------------------------------------------------------------------------------------------------------
    Public Ukupno_OSNOVICA As Double
    Public Ukupno_PDV As Double
    Public Ukupno_UKUPNO As Double
    '-----------------------------------------------------------------------------------------------------------
    '   OLD CIJENA
    '-----------------------------------------------------------------------------------------------------------
    'POSTOTAK PDV-A
    Public Old_PDV_Grupa_ID As Integer
    Public Old_PDV_Grupa_Name As String
    Public Old_PDV_Grupa_Postotak As Double

    ''' <summary>
    ''' The Old group keeps its own PDV group and prices alongside the Nab and Kalk groups, so one
    ''' line item can carry several price sets at once.
    ''' </summary>
    Public Old_Pov_Naknada As Double
    Public Old_VPC As Double
    Public Old_MPC As Double
    '-----------------------------------------------------------------------------------------------------------
    '   KALKULACIJSKA CIJENA
    '-----------------------------------------------------------------------------------------------------------
    'POSTOTAK PDV-A
    Public Kalk_PDV_Grupa_ID As Integer
    Public Kalk_PDV_Grupa_Name As String
    Public Kalk_PDV_Grupa_Postotak As Double
    '-------------
    Public Kalk_Pov_Naknada As Double
    Public Kalk_VPC As Double
    Public Kalk_MPC As Double
    '-------------
    Public Kalk_Marza_PO_JMJ As Double
    Public Kalk_Marza_Percent As Double
    Public Kalk_Marza_Ukupno As Double
    '-----------------------------------------------------------------------------------------------------------
    '   ZADUZENJE
    '-----------------------------------------------------------------------------------------------------------
    Public Zaduzenje_POV_NAK As Double
    Public Zaduzenje_VPC As Double
    Public Zaduzenje_PDV As Double
    Public Zaduzenje_MPC As Double
    ''' <summary>
    ''' Leaves every Integer and Double at 0, every String at Nothing and ArtikalObj at Nothing. An
    ''' object built this way therefore carries PDV group IDs of 0, not the -1 the other constructor
    ''' uses.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Stores the given article and explicitly resets every price group. The three PDV group IDs
    ''' start at -1 with empty names, and every amount starts at 0.
    ''' </summary>
    Public Sub New(ByVal in_ArtikalObj As cls_osn_ARTIKAL_Item)
        ArtikalObj = in_ArtikalObj
        Nab_PDV_Grupa_ID = -1
        Nab_PDV_Grupa_Name = ""
        Nab_PDV_Grupa_Postotak = 0
        Nab_Kolicina = 0
        Nab_Zavisni_Trosak = 0
        Nab_Osnovna_VPC = 0
        Nab_Rabat = 0
        Nab_VPC = 0
        Nab_MPC = 0
        '-----------------------------------------------------------------------------------------------------------
        '   UKUPNO VREDNOST U DUG
        '-----------------------------------------------------------------------------------------------------------
        Ukupno_OSNOVICA = 0
        Ukupno_PDV = 0
        Ukupno_UKUPNO = 0
        '-----------------------------------------------------------------------------------------------------------
        '   KALKULACIJSKA CIJENA
        '-----------------------------------------------------------------------------------------------------------
        'POSTOTAK PDV-A
        Kalk_PDV_Grupa_ID = -1
        Kalk_PDV_Grupa_Name = ""
        Kalk_PDV_Grupa_Postotak = 0
        '-------------
        Kalk_Pov_Naknada = 0
        Kalk_Marza_Ukupno = 0
        Kalk_Marza_PO_JMJ = 0
        Kalk_Marza_Percent = 0
        Kalk_VPC = 0
        Kalk_MPC = 0
        '-----------------------------------------------------------------------------------------------------------
        '   OLD CIJENA
        '-----------------------------------------------------------------------------------------------------------
        'POSTOTAK PDV-A
        Old_PDV_Grupa_ID = -1
        Old_PDV_Grupa_Name = ""
        Old_PDV_Grupa_Postotak = 0
        '--------------
        Old_Pov_Naknada = 0
        Old_VPC = 0
        Old_MPC = 0
        '-----------------------------------------------------------------------------------------------------------
        '   ZADUZENJE
        '-----------------------------------------------------------------------------------------------------------
        Zaduzenje_POV_NAK = 0
        Zaduzenje_VPC = 0
        Zaduzenje_PDV = 0
        Zaduzenje_MPC = 0
    End Sub
End Class
