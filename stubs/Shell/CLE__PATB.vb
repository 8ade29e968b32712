' Stand-in for the ERP shell's zoom parameters.

Public Class CLE__PATB
    Public bVisGriglia As Boolean
    Public bTipoProposto As Boolean
    ''' <summary>The code typed in the field (SetFastZoom): the zoom opens on it.</summary>
    Public strFastZoom As String = ""
End Class
