' Stand-in for BluePOSM_Pekara_Solsato.Public_Declarations_for_BluePOS of the bakery module (customer assembly, not
' to be had here). The program only imports it (frm_Service_Info_LICENCA_Main.4.vb) and uses none of its members.

Public Module Public_Declarations_for_BluePOS
End Module
