' Stand-in for the ERP shell's zoom parameters.

Public Class CLE__PATB
    Public bVisGriglia As Boolean
    Public bTipoProposto As Boolean
End Class
