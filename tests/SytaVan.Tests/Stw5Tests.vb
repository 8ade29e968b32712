''' <summary>Job documents with protocol (BN__STW5): FRM__STW5 and FRM__STW5_F as the shell opens them for BNPMGCOM.</summary>
Public Class Stw5Tests
    ''' <summary>
    ''' The task window opens for caller BNPMGCOM with an empty query. dPar1 and dPar2 are both 1,
    ''' and the messages below refer to job 1.
    ''' </summary>
    Private Shared Function Apri(ByVal amb As Ambiente, ByVal strForm As String) As Object
        Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNPMGCOM", "")
        oPar.dPar1 = 1
        oPar.dPar2 = 1
        Dim frm As Object = amb.Apri(strForm, oPar)
        ' The template is set through NTSTextDB rather than Text.
        frm.edModello.NTSTextDB = Path.Combine(amb.Modelli, "attivita.dot")
        frm.edFileout.Text = Path.Combine(amb.Dir, "out", "commessa.doc")
        frm.edDataelab.Text = "10/12/2026"
        Return frm
    End Function

    ''' <summary>Ticks only the task types given (the window starts with all of them ticked).</summary>
    Private Shared Sub Tipi(ByVal frm As Object, ByVal ParamArray aTipi() As Integer)
        ' The loop covers ckTipotask0 to ckTipotask12; an empty aTipi unticks all of them.
        For i As Integer = 0 To 12
            CallByName(frm, "ckTipotask" & i, CallType.Get).Checked = aTipi.Contains(i)
        Next
    End Sub

    Private Shared Function Leggi(ByVal amb As Ambiente, ByVal strSql As String) As String
        Dim dtt As DataTable = amb.Menu.App.Db.Leggi(strSql)
        ' Rows are joined with ";" and fields with ",". An empty table gives "", and "PROVA,
        ' ,2026,8" is one row of four columns.
        Return String.Join(";", dtt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    <Fact>
    Public Sub DocumentoConLeAttivitaDeiTipiEDegliStatiScelti()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW5")
            ' Task types 1 and 5 with opFlevas0 produce two sections. Activities of unticked
            ' types, such as the one named Cablaggio, are left out.
            Tipi(frm, 1, 5)
            frm.opFlevas0.Checked = True
            frm.cmdOk.PerformClick()
            Dim strDoc As String = File.ReadAllText(Path.Combine(amb.Dir, "out", "commessa.doc"))
            Assert.Equal(2, strDoc.Split(ChrW(12)).Length)
            Assert.Contains("Attività 10: Progettazione esecutiva", strDoc)
            Assert.Contains("Tipo: Spedizione a cliente/cantiere", strDoc)
            Assert.DoesNotContain("Cablaggio", strDoc)
            Assert.Contains("Spett.le Rossi Mario S.p.A.", strDoc)
            Assert.Contains("Milano, 10/12/2026", strDoc)
            Assert.True(frm.oCallParams.bPar5)
            ' No protocol option was chosen, so nothing is registered.
            Assert.Equal("", Leggi(amb, "SELECT * FROM protdoc"))
        End Using
    End Sub

    <Fact>
    Public Sub ProtocolloProgressivoPropostoESalvatoForzatoComeScritto()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW5")
            Tipi(frm, 7)
            frm.opProt2.Checked = True
            frm.edAnno1.Text = "2026"
            ' Validating the year proposes the next number of the register, 8. It is printed as
            ' 8/2026 and then saved to tabprot.
            frm.edAnno1_ValidatedAndChanged(Nothing, EventArgs.Empty)
            Assert.Equal("8", frm.edNumero1.Text)
            frm.cmdOk.PerformClick()
            Assert.Contains("Protocollo n. 8/2026", File.ReadAllText(Path.Combine(amb.Dir, "out", "commessa.doc")))
            Assert.Equal("PROVA, ,2026,8", Leggi(amb, "SELECT * FROM tabprot"))

            frm = Apri(amb, "FRM__STW5")
            Tipi(frm, 7)
            frm.opProt1.Checked = True
            frm.edAnno.Text = "2025"
            frm.edSerie.Text = "B"
            frm.edNumero.Text = "123"
            frm.cmdOk.PerformClick()
            ' The forced protocol (series B, 2025, 123) is stored in protdoc beside the automatic
            ' one, whose blank series is a single space. tabprot still holds 8, so the forced
            ' number left the register untouched.
            Assert.Equal(" ,2026,8;B,2025,123", Leggi(amb, "SELECT pr_serie, pr_anno, pr_numero FROM protdoc ORDER BY pr_serie"))
            Assert.Equal("PROVA, ,2026,8", Leggi(amb, "SELECT * FROM tabprot"))

            ' A number already taken gives way to the next one, and the user is told
            frm = Apri(amb, "FRM__STW5")
            Tipi(frm, 7)
            ' ProtocolloAutomatico asks for number 5, which is already taken. The window assigns
            ' 9, one past the register's 8, and logs the change.
            Ambiente.ProtocolloAutomatico(frm, "5")
            Assert.Contains("Numero di protocollo 5 già utilizzato: assegnato il numero 9", amb.Log)
            Assert.Contains("Protocollo n. 9/2026", File.ReadAllText(Path.Combine(amb.Dir, "out", "commessa.doc")))
        End Using
    End Sub

    <Fact>
    Public Sub FinestraFTutteLeAttivitaNonEvaseSenzaProtocollo()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW5_F")
            ' opFlevas1, with every task type still ticked as the window starts, yields activities
            ' 20, 30 and 50, in that order.
            frm.opFlevas1.Checked = True
            frm.ckStampa.Checked = True
            frm.cmdOk.PerformClick()
            Dim strFile As String = Path.Combine(amb.Dir, "out", "commessa.doc")
            Dim strDoc As String = File.ReadAllText(strFile)
            Assert.Equal({"20", "30", "50"}, Text.RegularExpressions.Regex.Matches(strDoc, "Attività (\d+)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value).ToArray)
            ' ckStampa sends the written file to the default printer, and the log records its
            ' path.
            Assert.Contains("Stampa su stampante predefinita: " & strFile, amb.Log)
            Assert.True(frm.oCallParams.bPar5)
        End Using
    End Sub

    <Fact>
    Public Sub NessunTipoONessunaAttivitaNonProduceIlDocumento()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW5")
            ' With no type ticked, the run stops on a validation message.
            Tipi(frm)
            frm.cmdOk.PerformClick()
            Assert.Contains("deve essere selezionata almeno un tipo di attività", amb.Log)
            ' Type 3 alone matches no activity of job 1, so again no file is written and bPar5
            ' stays False.
            Tipi(frm, 3)
            frm.cmdOk.PerformClick()
            Assert.Contains("Nessuna attività della commessa 1 da elaborare", amb.Log)
            Assert.False(File.Exists(Path.Combine(amb.Dir, "out", "commessa.doc")))
            Assert.False(frm.oCallParams.bPar5)
        End Using
    End Sub
End Class
