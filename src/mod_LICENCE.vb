Imports System.Text
Imports System.Management
Public Module mod_LICENCE

    ''' <summary>
    ''' Hardware strings read from WMI by mod_lic_INIT_HW_INFO. The MAC slot is kept in the hardware
    ''' ID input but is set to an empty string there, so it adds nothing.
    ''' </summary>
    Public man_MAC_address As String
    Public man_DISC_DRIVE_serial As String
    Public man_CPU_id As String
    Public man_BIOS_id As String
    ''' <summary>
    ''' Hex text built from the concatenated hardware strings, two hex digits per ASCII byte.
    ''' HW_ID_Short is the decimal checksum of that text and is the value the licence calculations
    ''' consume.
    ''' </summary>
    Public HW_ID_Long As String
    Public HW_ID_Short As String
    ''' <summary>
    ''' Recomputed values that mod_lic_Is_licence_OK compares against the stored licence. They stay
    ''' empty until mod_lic_INIT_HW_LICENCE runs.
    ''' </summary>
    Public HW_ID_Calculated As String
    Public ActKey_Calculated As String

    ''' <summary>
    ''' Must run before mod_lic_INIT_HW_LICENCE or mod_lic_Is_licence_OK, because those read
    ''' HW_ID_Short from here. Any WMI query that fails yields an empty string rather than an
    ''' exception, so a machine with no readable hardware gets an empty long and short ID.
    ''' </summary>
    Public Sub mod_lic_INIT_HW_INFO()
        man_MAC_address = ""
        man_DISC_DRIVE_serial = mod_lic_Get_DiscDriveSerial()
        man_BIOS_id = mod_lic_Get_BiosSerialNumber()
        man_CPU_id = mod_lic_GetCPUId()

        HW_ID_Long = mod_lic_Get_HW_ID_Long(man_MAC_address,
                                            man_DISC_DRIVE_serial,
                                            man_BIOS_id,
                                            man_CPU_id)
        HW_ID_Short = mod_lic_Get_HW_ID_Short(HW_ID_Long)
    End Sub

    ''' <summary>
    ''' Both values come from the varConfig_LICENCE_MAIN settings object. The activation key uses
    ''' that object's stored var_MAIN_HW_ID_CALCULATED, not the HW_ID_Calculated computed on the
    ''' line before, so the two results are independent checks.
    ''' </summary>
    Public Sub mod_lic_INIT_HW_LICENCE()
        HW_ID_Calculated = mod_lic_Get_HW_ID_Calculated(HW_ID_Short, varConfig_LICENCE_MAIN)
        ActKey_Calculated = mod_lic_Get_Licence_Activation_Key(varConfig_LICENCE_MAIN)
    End Sub

    ''' <summary>
    ''' Builds a new instance and copies fields one assignment at a time. A field added to
    ''' cls_settings_licence must also be added here, otherwise the clone keeps that field's default
    ''' value.
    ''' </summary>
    Public Function mod_lic_Get_LICENCE_Clone(ByVal in_Licence As cls_settings_licence) As cls_settings_licence
        Dim f As New cls_settings_licence

        f.v_ID = in_Licence.v_ID
        f.var_Distributer_ID = in_Licence.var_Distributer_ID
        f.var_Distributer_OIB = in_Licence.var_Distributer_OIB
        f.var_Distributer_Osoba = in_Licence.var_Distributer_Osoba
        f.var_Distributer_Tvrtka = in_Licence.var_Distributer_Tvrtka
        f.var_Distributer_Password = in_Licence.var_Distributer_Password

        f.var_MAIN_HW_ID_CALCULATED = in_Licence.var_MAIN_HW_ID_CALCULATED
        f.var_MAIN_ACTIVATION_CODE = in_Licence.var_MAIN_ACTIVATION_CODE
        f.var_MAIN_REGISTRATION_DATE = in_Licence.var_MAIN_REGISTRATION_DATE
        f.var_MAIN_PROGRAM_TEXT = in_Licence.var_MAIN_PROGRAM_TEXT

        f.var_LIC_SOURCE = in_Licence.var_LIC_SOURCE
        f.var_LIC_TYPE_ENUM = in_Licence.var_LIC_TYPE_ENUM
        f.var_LIC_TYPE_TEXT = in_Licence.var_LIC_TYPE_TEXT
        f.var_LIC_DATE_START = in_Licence.var_LIC_DATE_START

        f.var_LIC_DATE_END = in_Licence.var_LIC_DATE_END
        f.var_ADD_DEMO = in_Licence.var_ADD_DEMO
        f.var_LIC_ID_PREVIOUS = in_Licence.var_LIC_ID_PREVIOUS
        f.var_LIC_ID_NEXT = in_Licence.var_LIC_ID_NEXT

        f.var_PROGRAM_TYPE_ENUM = in_Licence.var_PROGRAM_TYPE_ENUM
        f.var_PROGRAM_TYPE_TEXT = in_Licence.var_PROGRAM_TYPE_TEXT
        f.var_PROGRAM_KORISNIK_TYPE_ENUM = in_Licence.var_PROGRAM_KORISNIK_TYPE_ENUM
        f.var_PROGRAM_KORISNIK_TYPE_TEXT = in_Licence.var_PROGRAM_KORISNIK_TYPE_TEXT
        f.var_PROGRAM_STATUS_ENUM = in_Licence.var_PROGRAM_STATUS_ENUM
        f.var_PROGRAM_STATUS_TEXT = in_Licence.var_PROGRAM_STATUS_TEXT

        f.var_PROGRAM_VERZIJA_TEXT = in_Licence.var_PROGRAM_VERZIJA_TEXT
        f.var_PROGRAM_INCLUDE_TEXT = in_Licence.var_PROGRAM_INCLUDE_TEXT
        f.var_PROGRAM_USE_SKLADISTE = in_Licence.var_PROGRAM_USE_SKLADISTE

        f.str_CONFIG_ObjectType = in_Licence.str_CONFIG_ObjectType
        f.str_CONFIG_ObjectName = in_Licence.str_CONFIG_ObjectName
        f.str_CONFIG_ObjectAddress_Name = in_Licence.str_CONFIG_ObjectAddress_Name
        f.str_CONFIG_ObjectAddress_Broj = in_Licence.str_CONFIG_ObjectAddress_Broj
        f.str_CONFIG_ObjectPlace_Name = in_Licence.str_CONFIG_ObjectPlace_Name

        f.str_CONFIG_ObjectPlace_PostanskiBroj = in_Licence.str_CONFIG_ObjectPlace_PostanskiBroj
        f.str_CONFIG_ObjectPlace_PostanskiBroj = in_Licence.str_CONFIG_ObjectPlace_PostanskiBroj
        f.str_CONFIG_ObjectPlace_Name = in_Licence.str_CONFIG_ObjectPlace_Name

        f.str_CONFIG_CompanyName = in_Licence.str_CONFIG_CompanyName
        f.str_CONFIG_CompanyAddress_Name = in_Licence.str_CONFIG_CompanyAddress_Name
        f.str_CONFIG_CompanyAddress_Broj = in_Licence.str_CONFIG_CompanyAddress_Broj

        f.str_CONFIG_CompanyAddress_Name = in_Licence.str_CONFIG_CompanyAddress_Name
        f.str_CONFIG_CompanyAddress_Broj = in_Licence.str_CONFIG_CompanyAddress_Broj
        f.str_CONFIG_CompanyPlace_Name = in_Licence.str_CONFIG_CompanyPlace_Name
        f.str_CONFIG_CompanyPlace_PostanskiBroj = in_Licence.str_CONFIG_CompanyPlace_PostanskiBroj
        f.str_CONFIG_CompanyDirector = in_Licence.str_CONFIG_CompanyDirector

        f.str_CONFIG_CompanyOIB = in_Licence.str_CONFIG_CompanyOIB
        f.str_CONFIG_CompanyIBAN = in_Licence.str_CONFIG_CompanyIBAN
        f.str_CONFIG_CompanyTel = in_Licence.str_CONFIG_CompanyTel
        f.str_CONFIG_CompanyFax = in_Licence.str_CONFIG_CompanyFax

        f.str_CONFIG_Kontakt_Name = in_Licence.str_CONFIG_Kontakt_Name
        f.str_CONFIG_Kontakt_Mob = in_Licence.str_CONFIG_Kontakt_Mob
        f.str_CONFIG_Kontakt_Email = in_Licence.str_CONFIG_Kontakt_Email
        f.str_CONFIG_Napomena = in_Licence.str_CONFIG_Napomena


        mod_lic_Get_LICENCE_Clone = f
    End Function

    ''' <summary>
    ''' Concatenates the four inputs in a fixed order and returns each ASCII byte as two uppercase
    ''' hex digits. For example, "AB" gives bytes 65 and 66, so the result is "4142". An all-empty
    ''' input returns "" without encoding.
    ''' </summary>
    Public Function mod_lic_Get_HW_ID_Long(ByVal v_MAC As String,
                                       ByVal v_DiscDrive As String,
                                            ByVal v_BIOS As String,
                                            ByVal v_CPU As String) As String
        Try
            Dim str As String
            str = v_MAC & v_DiscDrive & v_BIOS & v_CPU
            If str = "" Then
                mod_lic_Get_HW_ID_Long = str
                Exit Function
            End If
            Dim encoding As New ASCIIEncoding()
            ' ASCIIEncoding replaces any character outside 0–127 with "?" (byte 63), so distinct
            ' non-ASCII serials can produce the same ID.
            Dim v_byte() As Byte = encoding.GetBytes(str)
            str = ""

            Dim b As Byte
            For Each b In v_byte
                ' Hex drops the leading zero, so byte 10 comes back as "A". Padding it to "0A"
                ' keeps every byte at exactly two characters.
                If Hex(b).Length = 1 Then
                    str = str & "0" & Hex(b)

                Else
                    str += Hex(b)
                End If
            Next b
            mod_lic_Get_HW_ID_Long = str
        Catch ex As Exception
            mod_lic_Get_HW_ID_Long = ""
        End Try
    End Function

    ''' <summary>
    ''' Weighted checksum over the character codes of the long ID. For example, "41": '4' (52) × 27
    ''' × 8 × 3 = 33696, plus '1' (49) × 27 × 9 × 4 = 47628, giving "81324". Empty input gives "".
    ''' </summary>
    Public Function mod_lic_Get_HW_ID_Short(ByVal Long_HWID As String) As String
        Try
            If Long_HWID = "" Then
                mod_lic_Get_HW_ID_Short = ""
                Exit Function
            End If
            Dim i_lenth As Integer
            i_lenth = Long_HWID.Length
            Dim i_Sum As Long
            Dim i As Integer
            i_Sum = 0
            For i = 0 To i_lenth - 1
                ' The product is evaluated in Integer before it is added to the Long sum. Once a
                ' single term passes the Integer range, which happens beyond roughly 1,200
                ' characters, an OverflowException is thrown and the Catch returns "".
                i_Sum += (Convert.ToInt32(Long_HWID.Chars(i)) * 27 * (i + 8) * (i + 3))
            Next
            mod_lic_Get_HW_ID_Short = i_Sum.ToString
        Catch ex As Exception
            mod_lic_Get_HW_ID_Short = ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the MACAddress of the first adapter whose Caption contains one of the three
    ''' substrings. The test is IndexOf &gt; 0, so a caption that starts with the substring is not
    ''' matched.
    ''' </summary>
    Public Function mod_lic_GetMACAddress() As String
        Dim str As String
        str = ""
        Dim searcher As ManagementObjectSearcher
        Try
            searcher = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_NetworkAdapterConfiguration")
            Dim mo As ManagementObject
            For Each mo In searcher.Get()
                If CStr(mo("Caption")).IndexOf("PCI") > 0 _
                      Or CStr(mo("Caption")).IndexOf("NIC") > 0 _
                      Or CStr(mo("Caption")).IndexOf("Fast Ethernet") > 0 _
                Then
                    str = CStr(mo("MACAddress"))
                    Exit For
                End If
            Next
            ' If the matched adapter has no MACAddress, str is Nothing here. The ToString call
            ' then throws and the Catch returns "".
            mod_lic_GetMACAddress = str.ToString

        Catch
            mod_lic_GetMACAddress = ""
        End Try
    End Function

    ''' <summary>
    ''' Only the first Win32_Processor row is read, so on a multi-processor machine the result
    ''' depends on the enumeration order WMI returns.
    ''' </summary>
    Public Function mod_lic_GetCPUId() As String
        Dim out_str As String
        out_str = ""
        Dim searcher As ManagementObjectSearcher
        Try
            searcher = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Processor")
            Dim mo As ManagementObject
            For Each mo In searcher.Get()
                out_str = CStr(mo("ProcessorId"))
                Exit For
            Next
            mod_lic_GetCPUId = out_str.ToString
        Catch
            mod_lic_GetCPUId = ""

        End Try
    End Function

    ''' <summary>
    ''' Returns the SerialNumber of the first Win32_BIOS row. A null value makes ToString throw,
    ''' which the Catch turns into "". No rows at all also gives "".
    ''' </summary>
    Public Function mod_lic_Get_BiosSerialNumber() As String
        Dim out_str As String
        out_str = ""

        Try

            Dim objWMIService As ManagementObjectSearcher
            Dim objItems As ManagementObjectCollection
            Dim objItem As ManagementObject

            objWMIService = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_BIOS")
            objItems = objWMIService.Get()

            For Each objItem In objItems
                out_str = objItem.Properties("SerialNumber").Value.ToString
                mod_lic_Get_BiosSerialNumber = out_str.ToString
                Exit Function
            Next
            mod_lic_Get_BiosSerialNumber = out_str
        Catch ex As Exception
            mod_lic_Get_BiosSerialNumber = ""
        End Try

    End Function

    ''' <summary>
    ''' This is the VolumeSerialNumber of the C: logical volume, so it changes when that volume is
    ''' reformatted. A missing C: drive or a WMI failure returns "".
    ''' </summary>
    Public Function mod_lic_Get_DiscDriveSerial() As String

        Try
            Dim disk As New ManagementObject("Win32_LogicalDisk.DeviceID='C:'")
            Dim diskPropertyValue As String = disk.GetPropertyValue("VolumeSerialNumber").ToString
            mod_lic_Get_DiscDriveSerial = diskPropertyValue
        Catch ex As Exception
            mod_lic_Get_DiscDriveSerial = ""
        End Try

    End Function

    ''' <summary>
    ''' Mixes the short hardware ID with the customer and object fields of the licence. Changing any
    ''' of those fields, or their order, changes the result and invalidates stored licences. Any
    ''' exception, including a null field or a non-numeric short ID, makes the function fall back to
    ''' returning inShort_HWID unchanged.
    ''' </summary>
    Public Function mod_lic_Get_HW_ID_Calculated(ByVal inShort_HWID As String, ByVal inObj As cls_settings_licence) As String
        Try
            Dim intSum As Long
            intSum = 0
            Dim str_HW_Info As String
            str_HW_Info = ""

            str_HW_Info += inObj.var_PROGRAM_TYPE_ENUM.ToString
            str_HW_Info += inObj.str_CONFIG_ObjectType.ToString
            str_HW_Info += inObj.str_CONFIG_ObjectName.ToString
            str_HW_Info += inObj.str_CONFIG_ObjectAddress_Name.ToString
            str_HW_Info += inObj.str_CONFIG_ObjectAddress_Broj.ToString

            str_HW_Info += inObj.str_CONFIG_ObjectPlace_PostanskiBroj.ToString
            str_HW_Info += inObj.str_CONFIG_ObjectPlace_Name.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyName.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyAddress_Name.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyAddress_Broj.ToString

            str_HW_Info += inObj.str_CONFIG_CompanyPlace_PostanskiBroj.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyPlace_Name.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyDirector.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyOIB.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyIBAN.ToString

            str_HW_Info += inObj.str_CONFIG_CompanyTel.ToString
            str_HW_Info += inObj.str_CONFIG_CompanyFax.ToString

            str_HW_Info += inObj.var_PROGRAM_USE_SKLADISTE.ToString
            str_HW_Info += inObj.var_ADD_DEMO.ToString

            Dim Short_HW_ID As Long

            ' CLng throws on an empty or non-numeric short ID, which sends control to the Catch.
            ' The same happens when the value is too large for a Long.
            Short_HW_ID = CLng(inShort_HWID)

            Dim intCount As Long
            intCount = 1

            Dim byte_previous As Integer
            byte_previous = 0

            Dim byte_now As Integer
            byte_now = 0

            If str_HW_Info.Length = 0 Then
                mod_lic_Get_HW_ID_Calculated = inShort_HWID
                Exit Function
            Else
                byte_previous = AscW(str_HW_Info(0))
            End If

            ' For each character the sum adds intCount × 251, plus its code × 503, plus
            ' Short_HW_ID × 4, with intCount stepping 1, 8, 15 and so on. For example, text "A"
            ' with a short ID of 10 gives 251 + 32695 + 40 = 32986.
            For Each n In str_HW_Info
                byte_now = AscW(n)
                intSum += (intCount * 251) + (byte_now * 503) + (Short_HW_ID * 4)
                intCount += 7
            Next

            ' The Long sum is converted implicitly to its decimal string. An overflow of the Long
            ' sum lands in the Catch.
            mod_lic_Get_HW_ID_Calculated = intSum

        Catch ex As Exception
            mod_lic_Get_HW_ID_Calculated = inShort_HWID
        End Try
    End Function

    ''' <summary>
    ''' The key is "code1-code2", where both codes are computed from the same concatenation of
    ''' licence ID, stored calculated HW ID, distributor OIB and distributor ID. A null field makes
    ''' ToString throw, and the function then returns "".
    ''' </summary>
    Public Function mod_lic_Get_Licence_Activation_Key(ByVal inLicence As cls_settings_licence) As String

        Try

            Dim str_Lic_ID As String
            Dim str_Lic_HWCalculated As String
            Dim str_LIC_Distributer_OIB As String
            Dim str_LIC_Distributer_ID As String
            Dim str_ALL As String

            Dim str_Code_1 As String
            Dim str_Code_2 As String

            Dim str_Lic_Key As String

            str_Lic_ID = inLicence.v_ID.ToString
            str_Lic_HWCalculated = inLicence.var_MAIN_HW_ID_CALCULATED

            str_LIC_Distributer_OIB = inLicence.var_Distributer_OIB.ToString
            str_LIC_Distributer_ID = inLicence.var_Distributer_ID.ToString

            str_ALL = str_Lic_ID & str_Lic_HWCalculated & str_LIC_Distributer_OIB & str_LIC_Distributer_ID

            str_Code_1 = mod_lic_Get_StringCodeValue_1(str_ALL)
            str_Code_2 = mod_lic_Get_StringCodeValue_2(str_ALL)

            str_Lic_Key = str_Code_1 & "-" & str_Code_2

            mod_lic_Get_Licence_Activation_Key = str_Lic_Key
        Catch ex As Exception
            mod_lic_Get_Licence_Activation_Key = ""
        End Try

    End Function

    ''' <summary>
    ''' Each character adds code × (127 + position) × 3 + 1321, with the position starting at 1. For
    ''' example, "A" gives 65 × 128 × 3 + 1321 = 26281. Empty input returns "0".
    ''' </summary>
    Public Function mod_lic_Get_StringCodeValue_1(ByVal in_str As String) As String
        Try
            Dim str_Out As String
            Dim longSum As Long
            Dim i_Previous As Integer
            Dim i_Now As Integer

            longSum = 0
            i_Previous = 0
            i_Now = 0

            If in_str.Length = 0 Then
                mod_lic_Get_StringCodeValue_1 = "0"
                Exit Function
            Else
                i_Previous = AscW(in_str(0))
            End If

            Dim intCount As Integer = 1
            For Each n In in_str
                i_Now = AscW(n)
                ' The multiplication runs in Integer because both factors are Integer, and only
                ' the result is widened into the Long sum.
                longSum += (i_Now * (127 + (intCount))) * 3 + 1321
                intCount += 1
            Next

            str_Out = longSum.ToString
            mod_lic_Get_StringCodeValue_1 = str_Out
        Catch ex As Exception
            mod_lic_Get_StringCodeValue_1 = "0"
        End Try

    End Function

    ''' <summary>
    ''' Each character adds code × (5211 + position) + 67. For example, "A" gives 65 × 5212 + 67 =
    ''' 338847, so for the string "A" the full key would be "26281-338847".
    ''' </summary>
    Public Function mod_lic_Get_StringCodeValue_2(ByVal in_str As String) As String
        Try
            Dim str_Out As String
            Dim longSum As Long
            Dim i_Previous As Integer
            Dim i_Now As Integer

            longSum = 0
            i_Previous = 0
            i_Now = 0

            If in_str.Length = 0 Then
                mod_lic_Get_StringCodeValue_2 = "0"
                Exit Function
            Else
                i_Previous = AscW(in_str(0))
            End If

            Dim intCount As Integer = 1
            For Each n In in_str
                i_Now = AscW(n)
                longSum += (i_Now * (5211 + (intCount))) + 67
                intCount += 1
            Next

            str_Out = longSum.ToString
            mod_lic_Get_StringCodeValue_2 = str_Out
        Catch ex As Exception
            mod_lic_Get_StringCodeValue_2 = "0"

        End Try

    End Function

    ''' <summary>
    ''' Recomputes both values from HW_ID_Short and varConfig_LICENCE_MAIN, then requires both to
    ''' equal the values stored in inObj. HW_ID_Short must already be set by mod_lic_INIT_HW_INFO.
    ''' The comparisons are ordinal string equality, so a difference in case or whitespace in the
    ''' stored values fails the check.
    ''' </summary>
    Public Function mod_lic_Is_licence_OK(ByVal inObj As cls_settings_licence) As Boolean
        mod_lic_INIT_HW_LICENCE()

        If (HW_ID_Calculated = inObj.var_MAIN_HW_ID_CALCULATED) And (ActKey_Calculated = inObj.var_MAIN_ACTIVATION_CODE) Then
            mod_lic_Is_licence_OK = True
        Else
            mod_lic_Is_licence_OK = False
        End If

    End Function

End Module
