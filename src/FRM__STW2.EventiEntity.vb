' Reacts to events raised by the form's entity, splitting the event type on "|" and dispatching
' each piece by its first 10 characters. Two progress prefixes update the status label and repaint
' the form at once. One prefix opens the e-mail child form over oCleStwo.dttWmai. Another runs the
' post child form once per row of oCleStwo.dttPubblica and gathers the rows it reports as failed
' into one warning.
Partial Public Class FRM__STW2
  Inherits SytaVan.FRM__CHIL

  Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
    ' Events not thrown remotely for this form are dropped before the base handler runs.
    If Not IsMyThrowRemoteEvent() Then Exit Sub
    MyBase.GestisciEventiEntity(sender, e)

    Try

      '"TIPOEVENTO|KEYWORD|MIOARRAY|MIORECORD|DATAROW|
      Dim sEventi() As String = e.TipoEvento.Split("|"c)
      Dim nEventi As Integer = 0
      For nEventi = 0 To sEventi.Length - 1
        ' Padding to 10 characters keeps Substring from throwing on short pieces; e.g.
        ' "PRINTWORD:42" matches "PRINTWORD:" and the label shows the text after position 10,
        ' "42".
        Select Case sEventi(nEventi).PadRight(10).Substring(0, 10)
          Case "PRINTWORD:"
            lbStatus.Text = oApp.Tr(Me, 128843406194812260, "Elaborazione record ") + _
                              sEventi(nEventi).Substring(10)
            Me.Refresh()
          Case "SENDDOC__:"
            lbStatus.Text = oApp.Tr(Me, 128963543445973355, "Invio documento ") + _
                              sEventi(nEventi).Substring(10)
            Me.Refresh()
          Case "APRIWMAI_:"
            Dim oPar As New CLE__CLDP
            oPar.ctlPar1 = oCleStwo.dttWmai
            oPar.bPar1 = True
            oPar.bPar2 = True
            oPar.bPar3 = True
            oPar.bPar4 = True
            oPar.bPar5 = True
            oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316721691238, "Invio e-mail"), _
                      DittaCorrente, "", "BNEMWMAI", oPar, "", True, True)
          Case "PUBBLICA_:"
            If ckPubblicaPost.Checked Then
              If Not ckSend.Checked And ckModifWordAfter.Checked Then
                oApp.MsgBoxExclamation( _
                    oApp.Tr(Me, 130420317506696262, _
                     "Chiudere Microsoft WORD e questa finestra al termine delle modifiche da eseguire su word per far partire l'invio automatico del file"))
              End If
              Dim strErroriPost As String = ""
              Dim nrec As Integer
              ' Each row gets its own parameter object, so flags the child sets for one row don't
              ' carry over to the next.
              For nrec = 0 To oCleStwo.dttPubblica.Rows.Count - 1
                Dim oParPost As New CLE__CLDP
                oParPost.strPar1 = NTSCStr(oCleStwo.dttPubblica.Rows(nrec)("file"))
                edTestoPost.SelectAll()
                oParPost.strPar3 = edTestoPost.SelectedRtf
                oParPost.ctlPar1 = oCleStwo.dttPubblica.Rows(nrec)
                oParPost.bPar1 = Not ckModificaPost.Checked
                If ckPostSoloRuolo.Checked Then
                  oParPost.strPar4 = edPostRuolo.Text
                  oParPost.bPar2 = ckAltriRuoli.Checked
                End If
                oMenu.RunChild("SytaVan", "FRMXXNEWP", "", _
                               DittaCorrente, "", "BNXXSOCI", oParPost, "", True, True)
                ' The child sets bPar5 when no relations exist for the row's "conto", and messages
                ' accumulate so a single box appears after the loop.
                If oParPost.bPar5 Then
                  strErroriPost += oApp.Tr(Me, 130420318269201142, _
                                           "Per il conto |" + NTSCStr(oCleStwo.dttPubblica.Rows(nrec)("conto")) + _
                                           "| non sono state trovate relazioni. Post non pubblicato." + ControlChars.CrLf)
                End If
              Next
              If strErroriPost <> "" Then oApp.MsgBoxExclamation(strErroriPost)
            End If
        End Select
      Next
    Catch ex As Exception
      ' Any failure is passed to GestError instead of reaching the code that raised the event.
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub

End Class
