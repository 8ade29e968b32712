' Stand-in for the ERP shell's zooms: a plain list of codes and descriptions; the chosen code goes
' back in strIn.

Public Class NTSZOOM
    Public Shared strIn As String = ""

    ''' <summary>Shows the rows of the query (code, description; its values as @p0, ...); True when a code was chosen.</summary>
    Public Shared Function Zoom(ByVal oMenu As CLE__MENU, ByVal strTitolo As String, ByVal strSql As String, ByVal ParamArray aValori() As Object) As Boolean
        Dim dtt As DataTable = oMenu.App.Db.Leggi(strSql, aValori)
        Using frm As New Form With {.Text = strTitolo, .Size = New Size(500, 400), .StartPosition = FormStartPosition.CenterScreen}
            Dim grd As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = dtt, .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            Dim cmd As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            frm.Controls.Add(grd)
            frm.Controls.Add(cmd)
            frm.AcceptButton = cmd
            If frm.ShowDialog() <> DialogResult.OK OrElse grd.CurrentRow Is Nothing Then Return False
            strIn = CLN__STD.NTSCStr(grd.CurrentRow.Cells(0).Value)
            Return True
        End Using
    End Function
End Class
