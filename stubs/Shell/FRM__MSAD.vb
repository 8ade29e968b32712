' Stand-in for the ERP shell's question form FRM__MSAD: a message (edMess) and OK / Cancel; bOk
' tells which one the user pressed.

Public Class FRM__MSAD
    Inherits FRM__CHIL

    Public bOk As Boolean
    Public WithEvents edMess As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
    Public WithEvents cmdOk As New Button With {.Text = "&OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
    Public WithEvents cmdAnnulla As New Button With {.Text = "&Annulla", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}

    ''' <summary>
    ''' Param and SharedControls are not used by this stub. The form only keeps the menu, its App
    ''' and the company, then builds the message box and its two buttons.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = Menu.App
        DittaCorrente = If(Ditta <> "", Ditta, oApp.Ditta)
        Text = "SytaVan"
        Size = New Size(480, 200)
        StartPosition = FormStartPosition.CenterScreen
        Dim pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        pnl.Controls.Add(cmdOk)
        pnl.Controls.Add(cmdAnnulla)
        Controls.Add(edMess)
        Controls.Add(pnl)
        AcceptButton = cmdOk
        CancelButton = cmdAnnulla
        Return True
    End Function

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        bOk = True
        Close()
    End Sub

    Private Sub cmdAnnulla_Click(sender As Object, e As EventArgs) Handles cmdAnnulla.Click
        bOk = False
        Close()
    End Sub
End Class
