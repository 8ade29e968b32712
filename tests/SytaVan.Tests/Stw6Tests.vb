''' <summary>Job equipment documents (BN__STW6): FRM__STW6 and FRM__STW6_F as the shell opens them for BNPMDOTA.</summary>
Public Class Stw6Tests
    ''' <summary>
    ''' Template and output arrive through strNomProg and strOpen instead of window fields, together
    ''' with the caller's dPar1, dPar2 and dPar3.
    ''' </summary>
    Private Shared Function Apri(ByVal amb As Ambiente, ByVal strForm As String) As Object
        Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNPMDOTA", "")
        oPar.dPar1 = 1
        oPar.dPar2 = 30
        oPar.dPar3 = 1
        oPar.strNomProg = Path.Combine(amb.Modelli, "dotazioni.dot")
        oPar.strOpen = Path.Combine(amb.Dir, "out", "dotazioni.doc")
        Dim frm As Object = amb.Apri(strForm, oPar)
        frm.edDataelab.Text = "10/12/2026"
        Return frm
    End Function

    ''' <summary>Answers the questions of FRM__STW6 (FRM__MSAD) with OK or Cancel, and keeps them.</summary>
    Private Shared Function Rispondi(ByVal bOk As Boolean, ByVal aDomande As List(Of String)) As Timer
        ' A WinForms Timer ticks on the UI thread. It therefore keeps firing while PerformClick is
        ' blocked inside a modal FRM__MSAD, and can answer it.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' ToList takes a snapshot of the visible dialogs before clicking,
                                 ' since closing one changes Application.OpenForms during the
                                 ' loop.
                                 For Each frm As SytaVan.FRM__MSAD In Application.OpenForms.OfType(Of SytaVan.FRM__MSAD).Where(Function(f) f.Visible).ToList
                                     aDomande.Add(frm.edMess.Text)
                                     If bOk Then frm.cmdOk.PerformClick() Else frm.cmdAnnulla.PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    Private Shared Function Contatti(ByVal frm As Object) As String
        ' This reads the conto column of oCleStwo.dttPubblica, the contacts kept by the run, in
        ' their order.
        Return String.Join(",", CType(frm.oCleStwo.dttPubblica, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("conto")))
    End Function

    <Fact>
    Public Sub DocumentoConLeRisorseDellAttivitaEProtocolloForzato()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW6")
            ' ckSegnala is turned off so that contacts lacking an address raise no question.
            frm.ckSegnala.Checked = False
            frm.opProt1.Checked = True
            frm.edAnno.Text = "2026"
            frm.edNumero.Text = "55"
            frm.cmdOk.PerformClick()
            Dim strDoc As String = File.ReadAllText(Path.Combine(amb.Dir, "out", "dotazioni.doc"))
            ' There are three sections, one per resource of the activity; "Risorsa 3" appears in
            ' the _F test.
            Assert.Equal(3, strDoc.Split(ChrW(12)).Length)
            Assert.Contains("Commessa 1 Impianto uffici Torino - attività 30 Cablaggio e posa", strDoc)
            Assert.Contains("Risorsa 1: PIATT Piattaforma aerea 16 m    quantità 1.00", strDoc)
            Assert.Contains("Fornita da: Gruppi Elettrogeni Sud", strDoc)
            Assert.Contains("Milano, 10/12/2026                    Protocollo n. 55/2026", strDoc)
            Assert.True(frm.oCallParams.bPar5)
            ' The caller gets back the forced protocol: ctlPar2 True, year 2026, number 55.
            Assert.Equal({True, 2026, 55}, {frm.oCallParams.ctlPar2, frm.oCallParams.ctlPar3, frm.oCallParams.ctlPar4})

            ' An automatic number already taken gives way to the next one, and the user is told
            frm = Apri(amb, "FRM__STW6")
            frm.ckSegnala.Checked = False
            ' Number 3 is already taken, so 8 is assigned and the log says so.
            Ambiente.ProtocolloAutomatico(frm, "3")
            Assert.Contains("Numero di protocollo 3 già utilizzato: assegnato il numero 8", amb.Log)
            Assert.Contains("Protocollo n. 8/2026", File.ReadAllText(Path.Combine(amb.Dir, "out", "dotazioni.doc")))
        End Using
    End Sub

    <Theory>
    <InlineData(True, True, "1003,1002,1004", 1)>
    <InlineData(True, False, "1003,1002", 1)>
    <InlineData(False, False, "1003,1002,1004", 0)>
    Public Sub ContattoSenzaIndirizzoChiestoSeSegnalato(ByVal bSegnala As Boolean, ByVal bOk As Boolean, ByVal strContatti As String, ByVal nDomande As Integer)
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW6")
            ' With ckSegnala ticked, contact 1004, which has neither e-mail nor fax, raises one
            ' question: OK keeps it and Cancel drops it. With ckSegnala unticked there is no
            ' question and the contact stays. In every case mail and fax still go to the other
            ' contacts, one file each.
            frm.ckSegnala.Checked = bSegnala
            Dim aDomande As New List(Of String)
            ' Using disposes the timer once the click returns, so no stray ticks reach later
            ' tests.
            Using tmr As Timer = Rispondi(bOk, aDomande)
                frm.cmdOk.PerformClick()
            End Using
            Assert.Equal(strContatti, Contatti(frm))
            Assert.Equal(nDomande, aDomande.Count)
            Assert.Contains("To: noleggi@nord.example", File.ReadAllText(Directory.GetFiles(Path.Combine(amb.Dir, "Posta")).Single))
            Assert.Contains("numero: 010555222", File.ReadAllText(Directory.GetFiles(Path.Combine(amb.Dir, "Fax"), "*.txt").Single))
            If nDomande > 0 Then Assert.StartsWith("Il contatto 1004 Gruppi Elettrogeni Sud della risorsa Gruppo elettrogeno 60 kVA non ha né e-mail né numero di fax", aDomande(0))
        End Using
    End Sub

    <Fact>
    Public Sub FinestraFDocumentoSenzaProtocolloNeDomande()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW6_F")
            frm.cmdOk.PerformClick()
            Assert.Contains("Risorsa 3: GRUPPO", File.ReadAllText(Path.Combine(amb.Dir, "out", "dotazioni.doc")))
            Assert.Equal("1003,1002,1004", Contatti(frm))
            Assert.True(frm.oCallParams.bPar5)
            ' Without a protocol, ctlPar2 to ctlPar4 come back as False, 0 and 0.
            Assert.Equal({False, 0, 0}, {frm.oCallParams.ctlPar2, frm.oCallParams.ctlPar3, frm.oCallParams.ctlPar4})
        End Using
    End Sub
End Class
