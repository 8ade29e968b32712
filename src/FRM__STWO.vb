' Event handling for a child form that reacts to progress and action notifications raised through
' the entity. GestisciEventiEntity splits each notification into pipe-separated tokens and picks
' an action from each token's first ten characters. Progress tokens write their suffix into
' lbStatus. APRIWMAI_ opens a mail form over oCleStwo.dttWmai. PUBBLICA_ opens a post form once
' for each row of oCleStwo.dttPubblica and gathers skipped accounts into a single warning. Any
' exception is passed to GestError.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports DevExpress.XtraEditors

Imports SytaVan.CLN__STD
Imports SytaVan.CLE__APP

Partial Public Class FRM__STWO
    Inherits FRM__CHIL

    Public WithEvents ckRicConferm As NTSCheckBox
    Public WithEvents ckCalcInt As NTSCheckBox
    Public WithEvents edDataCalc As NTSTextBoxData
    Public WithEvents ckIncrSollec As NTSCheckBox
    Public WithEvents edSolosollec As NTSTextBoxNum
    Public WithEvents ckSolosollecito As NTSCheckBox
    Public WithEvents edPerc As NTSTextBoxNum
    Public WithEvents pnMain As NTSPanel
    Public WithEvents pnStscsx As NTSPanel
    Public WithEvents pnStscdx As NTSPanel
    Public WithEvents lbProtocollo As NTSLabel
    Public WithEvents opProtProgr As NTSRadioButton
    Public WithEvents opProtCostante As NTSRadioButton
    Public WithEvents edStrProt As NTSTextBoxStr
    Public WithEvents edProtCost As NTSTextBoxStr
    Public WithEvents edProtProg As NTSTextBoxNum
    Public WithEvents lbStatus As NTSLabel
    Public WithEvents lbInteressi As NTSLabel

    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        Dim aEventi() As String
        Dim i As Integer
        Dim r As Integer
        ' When IsMyThrowRemoteEvent is false, the method returns before the base handler runs, so
        ' neither level reacts to the event.
        If Not IsMyThrowRemoteEvent() Then Exit Sub
        MyBase.GestisciEventiEntity(sender, e)
        Try
            ' One event can carry several commands, for example "PRINTWORD:12|SENDDOC__:12", and
            ' each is handled in turn.
            aEventi = e.TipoEvento.Split("|"c)
            For i = 0 To aEventi.Length - 1
                ' Padding to ten characters keeps Substring from throwing on short tokens. A key
                ' can match only if the token really holds those ten characters, so Substring(10)
                ' in each case is in range and yields "" for a bare key.
                Select Case aEventi(i).PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        lbStatus.Text = oApp.Tr(Me, 128963551431800241, "Elaborazione record ") & aEventi(i).Substring(10)
                        ' Forces a repaint so the new status text shows at once.
                        Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128843405353492644, "Invio documento ") & aEventi(i).Substring(10)
                        Refresh()
                    Case "APRIWMAI_:"
                        Dim oPar As New CLE__CLDP
                        oPar.ctlPar1 = oCleStwo.dttWmai
                        ' All five flags of the parameter object are switched on for the mail
                        ' form.
                        oPar.bPar1 = True
                        oPar.bPar2 = True
                        oPar.bPar3 = True
                        oPar.bPar4 = True
                        oPar.bPar5 = True

                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 129050211277414898, "Invio e-mail"), _
                           DittaCorrente, "", "BNEMWMAI", oPar, "", True, True)
                    Case "PUBBLICA_:"
                        ' Posts are published only when ckPubblicaPost is checked; otherwise the
                        ' token is ignored.
                        If ckPubblicaPost.Checked = True Then
                            If ckSend.Checked = False AndAlso ckModifWordAfter.Checked = True Then
                                ' This warning appears once, before the loop, and only when
                                ' sending is off and Word editing afterwards is on.
                                oApp.MsgBoxExclamation(oApp.Tr(Me, 128738053413477246, "Chiudere Microsoft WORD e questa finestra al termine delle modifiche da eseguire su word per far partire l'invio automatico del file"))
                            End If
                            Dim strSaltati As String = ""
                            For r = 0 To oCleStwo.dttPubblica.Rows.Count - 1
                                Dim oParPost As New CLE__CLDP
                                oParPost.strPar1 = NTSCStr(oCleStwo.dttPubblica.Rows(r)("file"))
                                ' SelectAll makes SelectedRtf return the whole post text as RTF,
                                ' and the same text goes to every row.
                                edTestoPost.SelectAll()
                                oParPost.strPar3 = edTestoPost.SelectedRtf
                                oParPost.ctlPar1 = oCleStwo.dttPubblica.Rows(r)
                                oParPost.bPar1 = Not ckModificaPost.Checked
                                ' When ckPostSoloRuolo is unchecked, strPar4 and bPar2 keep the
                                ' defaults of the new parameter object.
                                If ckPostSoloRuolo.Checked = True Then
                                    oParPost.strPar4 = edPostRuolo.Text
                                    oParPost.bPar2 = ckAltriRuoli.Checked
                                End If
                                oMenu.RunChild("SytaVan", "FRMXXNEWP", "", _
                                    DittaCorrente, "", "BNXXSOCI", oParPost, "", True, True)

                                ' bPar5 is read after RunChild returns; when it is True, the row's
                                ' conto value is added to the skipped list.
                                If oParPost.bPar5 = True Then
                                    strSaltati &= oApp.Tr(Me, 129876950888582107, "Per il conto |" & NTSCStr(oCleStwo.dttPubblica.Rows(r)("conto")) & "| non sono state trovate relazioni. Post non pubblicato." & vbCrLf)
                                End If
                            Next
                            ' All skipped accounts are reported together in one message after the
                            ' loop.
                            If strSaltati <> "" Then oApp.MsgBoxExclamation(strSaltati)
                        End If
                End Select
            Next
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
