' Stand-in for the ERP shell's zooms: a plain list of codes and descriptions; the chosen code goes
' back in strIn.

Public Class NTSZOOM
    Public Shared strIn As String = ""
    ''' <summary>The shell's menu, whose company database the named zooms read (set by CLE__MENU).</summary>
    Public Shared oMenu As CLE__MENU

    ''' <summary>The named zooms: the query of codes and descriptions, the company as @p0.</summary>
    Public Shared ReadOnly Zooms As New Dictionary(Of String, String) From {
        {"ZOOMANAGRAC", "SELECT an_conto, an_descr1 FROM anagra WHERE codditt = @p0 ORDER BY an_conto"}}

    ''' <summary>
    ''' Shows the rows of the query (code, description; its values as @p0, ...), on the row of
    ''' strCodice; True when a code was chosen.
    ''' </summary>
    Public Shared Function Zoom(ByVal oMenu As CLE__MENU, ByVal strTitolo As String, ByVal strSql As String, ByVal strCodice As String, ByVal ParamArray aValori() As Object) As Boolean
        Dim dtt As DataTable = oMenu.App.Db.Leggi(strSql, aValori)
        Using frm As New Form With {.Text = strTitolo, .Size = New Size(500, 400), .StartPosition = FormStartPosition.CenterScreen}
            Dim grd As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = dtt, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            Dim cmd As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            frm.Controls.Add(grd)
            frm.Controls.Add(cmd)
            frm.AcceptButton = cmd
            ' The list opens on the row of the code the field holds, when there is one.
            AddHandler frm.Shown, Sub()
                                      For Each dgr As DataGridViewRow In grd.Rows
                                          If CLN__STD.NTSCStr(dgr.Cells(0).Value) = strCodice Then grd.CurrentCell = dgr.Cells(0)
                                      Next
                                  End Sub
            If frm.ShowDialog() <> DialogResult.OK OrElse grd.CurrentRow Is Nothing Then Return False
            strIn = CLN__STD.NTSCStr(grd.CurrentRow.Cells(0).Value)
            Return True
        End Using
    End Function

    ''' <summary>The named zoom (ZOOMANAGRAC: the accounts of the company) on the code in strIn; the chosen code goes back in strIn.</summary>
    Public Shared Function ZoomStrIn(ByVal strZoom As String, ByVal strDitta As String, ByVal oPar As CLE__PATB) As Boolean
        Return Zoom(oMenu, strZoom, Zooms(strZoom), If(oPar.strFastZoom <> "", oPar.strFastZoom, strIn), strDitta)
    End Function
End Class
