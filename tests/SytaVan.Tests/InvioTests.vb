''' <summary>Sending and publishing the documents of a run (shared by the windows), through FRM__STWO.</summary>
Public Class InvioTests
    Const QUERY As String = "SELECT * FROM scaden WHERE codditt = 'PROVA'"

    ''' <summary>Reminders one file per account, sent by strTipo; Imposta sets the other options.</summary>
    Private Shared Sub Invia(ByVal amb As Ambiente, ByVal strTipo As String, ByVal Imposta As Action(Of Object), Optional ByVal strQuery As String = QUERY)
        Dim frm As Object = amb.Apri("FRM__STWO", Ambiente.Par("PROVA", "BNCGSTSC", strQuery))
        frm.edModello.Text = Path.Combine(amb.Modelli, "sollecito.dot")
        frm.cbTipofile.SelectedValue = "M"
        frm.edFileout.Text = Path.Combine(amb.Dir, "out") & "\"
        frm.ckSend.Checked = True
        frm.cbSendTipo.SelectedValue = strTipo
        frm.edOggettoInvio.Text = "Sollecito di pagamento"
        frm.ckConsentiMod.Checked = False
        Imposta(frm)
        frm.cmdProcedi.PerformClick()
    End Sub

    Private Shared Function Email(ByVal amb As Ambiente) As String()
        Dim strDir As String = Path.Combine(amb.Dir, "Posta")
        If Not Directory.Exists(strDir) Then Return {}
        Return Directory.GetFiles(strDir, "*.eml").Select(Function(f) File.ReadAllText(f)).OrderBy(Function(s) s).ToArray
    End Function

    <Fact>
    Public Sub CanaleDellAnagraficaEmailEFax()
        Using amb As New Ambiente
            Invia(amb, " ", Sub(frm) frm.ckRicConferm.Checked = True)
            Dim aMail() As String = Email(amb)
            Assert.Single(aMail)
            Assert.Contains("To: amministrazione@rossi.example", aMail(0))
            Assert.Contains("Subject: Sollecito di pagamento", aMail(0))
            Assert.Contains("sollecito_1001.doc", aMail(0))
            Assert.Contains("Disposition-Notification-To: admin@prova.example", aMail(0))
            Dim aFax() As String = Directory.GetFiles(Path.Combine(amb.Dir, "Fax"))
            Assert.Equal(2, aFax.Length)
            Assert.Contains("numero: 010555222", File.ReadAllText(aFax.Single(Function(f) f.EndsWith(".txt"))))
            Assert.Contains("inviato via fax al 010555222", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub RuoloAgenteEContoSenzaIndirizzo()
        Using amb As New Ambiente
            Invia(amb, "S", Sub(frm)
                                frm.ckAncheAgenti.Checked = True
                                frm.edCodruolo.Text = "AMM"
                            End Sub)
            Dim aMail() As String = Email(amb)
            Assert.Single(aMail)
            Assert.Contains("To: anna.rossi@rossi.example", aMail(0))
            Assert.Contains("Cc: luca.neri@agenti.example", aMail(0))
            Assert.Contains("Conto 1002 (sollecito_1002.doc): nessun indirizzo e-mail, documento non inviato", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub InviaAncheAEInviaSoloA()
        Using amb As New Ambiente
            Dim strUnConto As String = QUERY & " AND sc_conto = 1001"
            Invia(amb, "S", Sub(frm)
                                frm.cbInviaA.SelectedValue = "E"
                                frm.edInviaA.Text = "ufficio@prova.example"
                            End Sub, strUnConto)
            Assert.Contains("To: amministrazione@rossi.example, ufficio@prova.example", Email(amb)(0))
            Directory.Delete(Path.Combine(amb.Dir, "Posta"), True)
            Invia(amb, "S", Sub(frm)
                                frm.cbInviaA.SelectedValue = "O"
                                frm.edInviaA.Text = "ufficio@prova.example"
                            End Sub, strUnConto)
            Assert.Contains("To: ufficio@prova.example" & vbCrLf, Email(amb)(0))
        End Using
    End Sub

    <Fact>
    Public Sub ModificaPrimaDellInvioNonInviaEPubblicaUnPostPerDocumento()
        Using amb As New Ambiente
            Invia(amb, "S", Sub(frm)
                                frm.ckConsentiMod.Checked = True
                                frm.ckPubblicaPost.Checked = True
                                frm.edTestoPost.Text = "Solleciti inviati"
                            End Sub)
            Assert.Empty(Email(amb))
            Assert.Contains("BNEMWMAI (FRMEMWMAI)" & vbCrLf & "1001 | amministrazione@rossi.example |  | Sollecito di pagamento | ", amb.Log)
            Assert.Equal(2, SytaVan.CLE__APP.Registro.Where(Function(s) s.Contains("BNXXSOCI (FRMXXNEWP)")).Count)
            Assert.Contains("sollecito_1002.doc" & vbCrLf & "testo: {\rtf", amb.Log)
        End Using
    End Sub
End Class
