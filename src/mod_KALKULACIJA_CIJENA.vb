' Price conversions that all share one pattern: apply a percentage formula, then round the result
' to 4 decimals through mod_public_ROUND_DOUBLE. The functions come in inverse pairs: VPC to MPC
' with a tax percentage and a fixed fee added after tax, a rebate applied to a base VPC, and a
' markup applied to purchase VPC plus dependent cost. The markup can also be recovered as an
' amount or a percentage. The consistency check calls both VPC/MPC conversions and compares at 2
' decimals.
Imports System.Math
Imports BluePOSM.mod_PUBLIC_FUNCTIONS

Module mod_KALKULACIJA_CIJENA


    Public Function mod_kalkulacija_cijena_Get_MPC_From_VPC(ByVal inVPC As Double, ByVal inPDVpostotak As Double, ByVal inPovNaknada As Double) As Double

        ' The fee is added after tax, so it is not taxed: VPC 100, tax 25, fee 0.5 gives 0.5 +
        ' 100*125/100 = 125.5.
        mod_kalkulacija_cijena_Get_MPC_From_VPC = inPovNaknada + inVPC * (100.0# + inPDVpostotak) / 100.0#
        mod_kalkulacija_cijena_Get_MPC_From_VPC = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_MPC_From_VPC, 4)

    End Function

    Public Function mod_kalkulacija_cijena_Get_VPC_From_MPC(ByVal inMPC As Double, ByVal inPDVpostotak As Double, ByVal inPovNaknada As Double) As Double

        ' Inverse of the MPC formula: the fee is removed before the tax is divided out, so (125.5
        ' - 0.5) * 100 / 125 = 100.
        mod_kalkulacija_cijena_Get_VPC_From_MPC = (inMPC - inPovNaknada) * 100.0# / (100.0# + inPDVpostotak)
        mod_kalkulacija_cijena_Get_VPC_From_MPC = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_VPC_From_MPC, 4)

    End Function

    Public Function mod_kalkulacija_cijena_Get_VPCsaRabatom_From_OsnovnaVPC(ByVal inVPC As Double, ByVal inRabat As Double) As Double

        ' A rebate of 10 on 100 gives 100 * 90 / 100 = 90.
        mod_kalkulacija_cijena_Get_VPCsaRabatom_From_OsnovnaVPC = inVPC * (100.0# - inRabat) / 100.0#
        mod_kalkulacija_cijena_Get_VPCsaRabatom_From_OsnovnaVPC = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_VPCsaRabatom_From_OsnovnaVPC, 4)

    End Function

    Public Function mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom(ByVal inVPC As Double, ByVal inRabat As Double) As Double

        ' Reverses the rebate: 90 with a rebate of 10 gives 100 * 90 / 90 = 100.
        mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom = 100.0# * inVPC / (100.0# - inRabat)
        mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_OsnovnaVPC_From_VPCsaRabatom, 4)

    End Function

    ''' <summary>
    ''' Dependent cost is added before the markup, so the markup also applies to it: (80 + 20) * 125
    ''' / 100 = 125 for a markup of 25.
    ''' </summary>
    Public Function mod_kalkulacija_cijena_Get_Prodajna_VPC_From_Nabavna_VPC(ByVal in_nabavna_VPC As Double, ByVal in_zavisni_trosak As Double, ByVal in_marza As Double) As Double

        'get prodajna vpc
        mod_kalkulacija_cijena_Get_Prodajna_VPC_From_Nabavna_VPC = (in_nabavna_VPC + in_zavisni_trosak) * (100.0# + in_marza) / 100.0#

        'round na 4 decimale
        mod_kalkulacija_cijena_Get_Prodajna_VPC_From_Nabavna_VPC = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_Prodajna_VPC_From_Nabavna_VPC, 4)

    End Function

    Public Function mod_kalkulacija_cijena_Get_VPC_From_DOVPC(ByVal inDO_VPC As Double, ByVal inMarza As Double) As Double

        mod_kalkulacija_cijena_Get_VPC_From_DOVPC = inDO_VPC * (100.0# + inMarza) / 100.0#
        mod_kalkulacija_cijena_Get_VPC_From_DOVPC = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_VPC_From_DOVPC, 4)

    End Function


    ''' <summary>
    ''' Derives each price from the other and rejects the pair if either rounded difference exceeds
    ''' 0.01. With VPC 100, MPC 125.02, tax 25 and fee 0, 125.02 / 1.25 = 100.016 rounds to 100.02,
    ''' so the VPC difference is 0.02 and the result is False.
    ''' </summary>
    Public Function mod_kalkulacija_cijena_Get_Check_MPC_VPC_Tax(ByVal in_VPC As Double, ByVal in_MPC As Double, ByVal intax As Double, ByVal inPovNaknada As Double) As Boolean

        Dim tmp_vpc As Double = mod_kalkulacija_cijena_Get_VPC_From_MPC(in_MPC, intax, inPovNaknada)
        Dim tmp_mpc As Double = mod_kalkulacija_cijena_Get_MPC_From_VPC(in_VPC, intax, inPovNaknada)

        tmp_vpc = mod_public_ROUND_DOUBLE(tmp_vpc, 2)
        tmp_mpc = mod_public_ROUND_DOUBLE(tmp_mpc, 2)
        Dim dif_vpc As Double = Abs(mod_public_ROUND_DOUBLE(in_VPC - tmp_vpc, 2))

        If dif_vpc > 0.01 Then
            Return False
        End If

        Dim dif_mpc As Double = Abs(mod_public_ROUND_DOUBLE(in_MPC - tmp_mpc, 2))
        If dif_mpc > 0.01 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Markup as an amount: selling VPC minus the full cost.
    ''' </summary>
    Public Function mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE(ByVal in_nabavna_VPC As Double, ByVal in_zavisni_trosak As Double, ByVal in_prodajna_VPC As Double) As Double

        mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE = in_prodajna_VPC - in_nabavna_VPC - in_zavisni_trosak

        'round na 4 decimale
        mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_Marza_From_VPC_VALUE, 4)

    End Function

    Public Function mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK(ByVal in_nabavna_VPC As Double, ByVal in_zavisni_trosak As Double, ByVal in_prodajna_VPC As Double) As Double

        Dim pros_vpc_ar As Double = in_nabavna_VPC + in_zavisni_trosak
        ' The zero guard tests the rounded sum, so a sum below the rounding step also returns 0.
        ' The formula below divides by the unrounded sum.
        pros_vpc_ar = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(pros_vpc_ar, 4)

        'ako je nabavna VPC + zavisni trosak jednako 0 - nemoj da ne moze od 0 napraviti postotak, i pri tom prodajna ce biti uvijek 0 - ako je 0
        If pros_vpc_ar = 0 Then
            mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK = 0
            Exit Function
        End If
        '***

        mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK = 100.0# * (in_prodajna_VPC / (in_nabavna_VPC + in_zavisni_trosak)) - 100.0#

        'round na 4 decimale
        mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK = mod_public_ROUND_DOUBLE(mod_kalkulacija_cijena_Get_Marza_From_VPC_POSTOTAK, 4)

    End Function

End Module
