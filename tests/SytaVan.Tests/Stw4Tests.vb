''' <summary>Job progress documents (BN__STW4): FRM__STW4 as the shell opens it for BNPMPROG.</summary>
Public Class Stw4Tests
    ''' <summary>
    ''' The query selects every job of company PROVA. The filters set on the window decide which
    ''' jobs reach the document.
    ''' </summary>
    Const QUERY As String = "SELECT * FROM commess WHERE codditt = 'PROVA'"

    ''' <summary>
    ''' strCodprog goes into strPar3. The Protocollo test passes "P01" and then finds protdoc rows
    ''' with pr_codprog = 'P01', so this is the code that protocols are registered under.
    ''' </summary>
    Private Shared Function Apri(ByVal amb As Ambiente, Optional ByVal strCodprog As String = "") As Object
        Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNPMPROG", QUERY)
        oPar.strPar3 = strCodprog
        Dim frm As Object = amb.Apri("FRM__STW4", oPar)
        frm.edModello.Text = Path.Combine(amb.Modelli, "commessa.dot")
        ' The output path is set directly here rather than proposed from the template.
        frm.edFileout.Text = Path.Combine(amb.Dir, "out", "commesse.doc")
        frm.edDtelab.Text = "10/12/2026"
        Return frm
    End Function

    Private Shared Function Documento(ByVal amb As Ambiente) As String
        ' Every test writes to the same out\commesse.doc, so this returns the result of the latest
        ' run.
        Return File.ReadAllText(Path.Combine(amb.Dir, "out", "commesse.doc"))
    End Function

    <Fact>
    Public Sub CommesseAperteDelClienteConIPreventiviNegliStatiScelti()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb)
            ' The filters are customer 1001 plus three exclusions: job states 1 and 4, and
            ' estimate state 0. The result splits into two form-feed sections, with the excluded
            ' jobs and the other customer absent.
            frm.edCliente.Text = "1001"
            frm.ckStatoc1.Checked = False
            frm.ckStatoc4.Checked = False
            frm.ckStatop0.Checked = False
            frm.cmdProcedi.PerformClick()
            Dim strDoc As String = Documento(amb)
            Assert.Equal(2, strDoc.Split(ChrW(12)).Length)
            Assert.Contains("Spett.le Rossi Mario S.p.A.", strDoc)
            Assert.Contains("commessa n. 1 Impianto uffici Torino", strDoc)
            Assert.Contains("Tipo commessa: Impianti elettrici - stato commessa: Aperta", strDoc)
            ' The estimate's fields are separated by a bare line feed (vbLf), and the amount uses
            ' a comma for thousands and a dot for decimals.
            Assert.Contains("Preventivo n. 1 Materiali e quadri" & vbLf & "preventivazione esterna, stato Approvato, importo euro 12,500.00", strDoc)
            Assert.Contains("Preventivo n. 2 Manodopera interna", strDoc)
            Assert.Contains("Milano, 10/12/2026", strDoc)
            Assert.DoesNotContain("Variante", strDoc)
            Assert.DoesNotContain("Ampliamento", strDoc)
            Assert.DoesNotContain("Cablaggio", strDoc)
            Assert.DoesNotContain("Bianchi", strDoc)
            ' No « character may remain, meaning every merge placeholder of the template was
            ' replaced.
            Assert.DoesNotContain("«", strDoc)
            Assert.Contains("Elaborazione completata", amb.Log)
            ' bPar5 is True after a completed run; it stays False after the failing runs below.
            Assert.True(frm.oCallParams.bPar5)
        End Using
    End Sub

    <Theory>
    <InlineData("opTipoprev0", "Manodopera interna", "Materiali e quadri")>
    <InlineData("opTipoprev1", "Materiali e quadri", "Manodopera interna")>
    Public Sub PreventivazioneInternaOEsterna(ByVal strOpzione As String, ByVal strPresente As String, ByVal strAssente As String)
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb)
            ' The job range 1 to 1 limits the document to one job, whose estimates are then
            ' filtered by internal or external type.
            frm.edCommDa.Text = "1"
            frm.edCommA.Text = "1"
            ' CallByName fetches the option button named by the theory row, so one body covers
            ' both choices.
            CallByName(frm, strOpzione, CallType.Get).Checked = True
            frm.cmdProcedi.PerformClick()
            Assert.Contains(strPresente, Documento(amb))
            Assert.DoesNotContain(strAssente, Documento(amb))
        End Using
    End Sub

    ''' <summary>None; forced to year/number/series; automatic: the next number of the register for year and series.</summary>
    <Theory>
    <InlineData("opProt0", "", "", "", "", "")>
    <InlineData("opProt1", "edAnno", "edNumero", "edSerie", "ABC/7/2025", "ABC/7/2025")>
    <InlineData("opProt2", "edAnno1", "edNumero1", "edSerie1", "ABC/1/2025", "ABC/2/2025")>
    Public Sub Protocollo(ByVal strOpzione As String, ByVal strAnno As String, ByVal strNumero As String, ByVal strSerie As String,
                          ByVal strPrimo As String, ByVal strSecondo As String)
        Using amb As New Ambiente
            ' Each option runs twice in one environment. The second run shows whether the number
            ' stays fixed (forced) or advances (automatic: 1, then 2).
            For Each strAtteso As String In {strPrimo, strSecondo}
                Dim frm As Object = Apri(amb, "P01")
                CallByName(frm, strOpzione, CallType.Get).Checked = True
                If strAnno <> "" Then
                    CallByName(frm, strAnno, CallType.Get).Text = "2025"
                    ' Forced mode takes 7 as written. Automatic mode gets 0, leaving the register
                    ' to propose the next number.
                    CallByName(frm, strNumero, CallType.Get).Text = If(strOpzione = "opProt1", "7", "0")
                    ' Series "abcd" comes back from validation as "ABC": uppercased and cut to
                    ' three characters.
                    CallByName(frm, strSerie, CallType.Get).Text = "abcd"
                    CallByName(frm, strSerie & "_Validated", CallType.Method, Nothing, EventArgs.Empty)
                    Assert.Equal("ABC", CallByName(frm, strSerie, CallType.Get).Text)
                End If
                frm.cmdProcedi.PerformClick()
                ' With no protocol, the text "Protocollo: " is followed directly by the line feed.
                Assert.Contains("Protocollo: " & strAtteso & vbLf, Documento(amb))
            Next
            ' Forced and automatic runs each register both documents in protdoc; the no-protocol
            ' run registers none.
            Dim nRegistrati As Integer = If(strPrimo = "", 0, 2)
            Assert.Equal(nRegistrati, amb.Menu.App.Db.Leggi("SELECT * FROM protdoc WHERE codditt = 'PROVA' AND pr_codprog = 'P01' AND pr_prog = 'BNPMPROG'").Rows.Count)
        End Using
    End Sub

    <Theory>
    <InlineData("edCommDa", "lbXxCommDa", "2", "Manutenzione sede Genova", "99", "Codice commessa non corretto")>
    <InlineData("edCommA", "lbXxCommA", "2", "Manutenzione sede Genova", "99", "Codice commessa non corretto")>
    <InlineData("edCliente", "lbXxCliente", "1002", "Bianchi & C. S.n.c.", "9999", "Codice cliente non corretto")>
    <InlineData("edTcomm", "lbXxTcomm", "2", "Manutenzione", "9", "Codice tipo comm. non corretto")>
    Public Sub CodiciNotiEIgnoti(ByVal strCampo As String, ByVal strLabel As String, ByVal strNoto As String, ByVal strDescr As String,
                                 ByVal strIgnoto As String, ByVal strErr As String)
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb)
            ' The field, its Validated handler and its label are all reached by name, so one body
            ' checks jobs, customers and job types.
            Dim ctl As Object = CallByName(frm, strCampo, CallType.Get)
            ctl.Text = strNoto
            CallByName(frm, strCampo & "_Validated", CallType.Method, Nothing, EventArgs.Empty)
            Assert.Equal(strDescr, CallByName(frm, strLabel, CallType.Get).Text)
            ctl.Text = strIgnoto
            ' An unknown code logs its error but leaves the previous description on the label.
            CallByName(frm, strCampo & "_Validated", CallType.Method, Nothing, EventArgs.Empty)
            Assert.Contains(strErr, amb.Log)
            Assert.Equal(strDescr, CallByName(frm, strLabel, CallType.Get).Text)
            ' "0" counts as no code and empties the label.
            ctl.Text = "0"
            CallByName(frm, strCampo & "_Validated", CallType.Method, Nothing, EventArgs.Empty)
            Assert.Equal("", CallByName(frm, strLabel, CallType.Get).Text)
        End Using
    End Sub

    <Fact>
    Public Sub SenzaCommesseOSenzaModelloNienteDocumentoEFinestraAperta()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb)
            ' Unticking all five job states leaves no job to process.
            For Each strCk As String In {"ckStatoc0", "ckStatoc1", "ckStatoc2", "ckStatoc3", "ckStatoc4"}
                CallByName(frm, strCk, CallType.Get).Checked = False
            Next
            frm.cmdProcedi.PerformClick()
            Assert.Contains("Nessuna commessa da elaborare", amb.Log)
            frm.ckStatoc3.Checked = True
            ' In the second attempt a state is ticked again, but the template file is missing.
            frm.edModello.Text = Path.Combine(amb.Modelli, "manca.dot")
            frm.cmdProcedi.PerformClick()
            Assert.Contains("manca.dot inesistente", amb.Log)
            ' Neither failure writes the file, sets bPar5, closes the window or logs the
            ' completion message.
            Assert.False(File.Exists(Path.Combine(amb.Dir, "out", "commesse.doc")))
            Assert.False(frm.oCallParams.bPar5)
            Assert.False(frm.IsDisposed)
            Assert.DoesNotContain("Elaborazione completata", amb.Log)
        End Using
    End Sub
End Class
