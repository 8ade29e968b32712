' Enables the post editing controls from a checkbox, and checks the role code typed in the post
' field through oCleStwo, showing its description or clearing the field. Errors go to
' CLN__STD.GestError.
Partial Class FRM__STWO
    Inherits FRM__CHIL

    Public Overridable Sub ckPubblicaPost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPubblicaPost.CheckedChanged
        Try
            ' All four controls follow the checkbox state together.
            cmdFont.Enabled = ckPubblicaPost.Checked
            cmdColore.Enabled = ckPubblicaPost.Checked
            edTestoPost.Enabled = ckPubblicaPost.Checked
            ckModificaPost.Enabled = ckPubblicaPost.Checked
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub edPostRuolo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edPostRuolo.Validated

        Try
            Dim strDesruolo As String = ""
            Dim sError As String = ""
            ' Without oCleStwo the typed code and label stay as they are.
            If oCleStwo Is Nothing Then Exit Sub
            If Not oCleStwo.edCodruolo_Validated(edPostRuolo.Text, strDesruolo, sError) Then
                oApp.MsgBoxErr(sError)
                ' Clearing text and label together keeps a rejected code from keeping a stale
                ' description.
                edPostRuolo.Text = ""
                lbPostRuolo.Text = ""
            Else
                lbPostRuolo.Text = strDesruolo
            End If
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

End Class
