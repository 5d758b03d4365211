' Stand-in for BluePOSM_Pekara_Solsato.mod_CONSTANTS of the bakery module (customer assembly, not to be had here).
' The program only imports it (mod_REPORT_A4.FIN_PO_KASAMA.vb) and uses none of its members, so it is empty.

Public Module mod_CONSTANTS
End Module
