''' <summary>Article price lists (BN__STW1): FRM__STW1 and FRM__STW1_F as the shell opens them for BNMGSTLI and BNMGLSAR.</summary>
Public Class Stw1Tests
    Const QUERY As String = "SELECT * FROM artico WHERE codditt = 'PROVA'"

    ''' <summary>
    ''' This opens the window and sets the template, a single output file listino.doc under out, and
    ''' the processing date, which the asserts later find in the page text.
    ''' </summary>
    Private Shared Function Apri(ByVal amb As Ambiente, ByVal strForm As String, ByVal oPar As SytaVan.CLE__CLDP, ByVal strModello As String) As Object
        Dim frm As Object = amb.Apri(strForm, oPar)
        frm.edModello.Text = Path.Combine(amb.Modelli, strModello)
        frm.edFileout.Text = Path.Combine(amb.Dir, "out", "listino.doc")
        frm.edDtelab.Text = "10/12/2026"
        Return frm
    End Function

    ''' <summary>The lines of the document's pages (Word's line break, character 11, is a line too).</summary>
    Private Shared Function Pagine(ByVal amb As Ambiente) As String()()
        ' Form feed (character 12) separates pages. Each page is split on LF and on character 11,
        ' and trailing blanks are trimmed so the asserts can match whole lines.
        Dim strDoc As String = File.ReadAllText(Path.Combine(amb.Dir, "out", "listino.doc"))
        Return strDoc.Split(ChrW(12)).Select(Function(p) p.Split({vbLf, ChrW(11)}, StringSplitOptions.None).Select(Function(r) r.TrimEnd).ToArray).ToArray
    End Function

    ''' <summary>The article lines of a page: those after the column headings that end with a price.</summary>
    Private Shared Function Articoli(ByVal aPag() As String) As String()
        ' Everything up to and including the heading that starts with Codice is skipped. The lines
        ' kept are the non-empty ones whose last character is a digit: a line ending in a price
        ' such as 12.50 counts, while a supplier line ending in a name does not.
        Return aPag.SkipWhile(Function(r) Not r.StartsWith("Codice")).Skip(1).Where(Function(r) r <> "" AndAlso Char.IsDigit(r.Last)).ToArray
    End Function

    Private Shared Function Prezzo(ByVal d As Decimal) As String
        ' The format uses a group separator and two decimals in the current culture, the same way
        ' prices are printed. For example, 0.1 becomes 0.10 with a point as decimal separator.
        Return d.ToString("#,##0.00")
    End Function

    <Fact>
    Public Sub ListinoDelContoDiBnmgstliPerFornitoreUnaPaginaPerGruppo()
        Using amb As New Ambiente
            ' BNMGSTLI gets an account in dPar1 and a name in strPar3. The test expects that name
            ' in the list title.
            Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNMGSTLI", QUERY)
            oPar.dPar1 = 1001
            oPar.strPar3 = "Rossi Mario S.p.A."
            Dim frm As Object = Apri(amb, "FRM__STW1", oPar, "listino.dot")
            frm.opDescr.Checked = True
            frm.ckRaggruppa.Checked = True
            ' Grouping by supplier with a page break per group must give two pages. The first
            ' supplier has three articles and the second has one, each line ending with its price.
            frm.opFornitore.Checked = True
            frm.ckSaltopagina.Checked = True
            frm.cmdProcedi.PerformClick()

            Dim aPag()() As String = Pagine(amb)
            Assert.Equal(2, aPag.Length)
            Assert.Contains("Listino prezzi Rossi Mario S.p.A.", aPag(1))
            Assert.Contains("Milano, 10/12/2026", aPag(0))
            Assert.Contains("Fornitore 2001 Ferramenta Nord S.r.l.", aPag(0))
            Assert.Equal({"DADO-M6", "MARTELLO", "VITE-M6"}, Articoli(aPag(0)).Select(Function(r) r.Split(" "c)(0)).ToArray)
            Assert.EndsWith(Prezzo(0.1D), Articoli(aPag(0))(2))
            Assert.EndsWith(Prezzo(12.5D), Articoli(aPag(0))(1))
            Assert.Contains("Fornitore 2002 Utensili Sud S.p.A.", aPag(1))
            Assert.StartsWith("CHIAVE-10", Articoli(aPag(1)).Single)
            Assert.EndsWith(Prezzo(6.5D), Articoli(aPag(1)).Single)
            Assert.Contains("Elaborazione completata", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub ListinoGeneraleDaFrmStw1FPerFamigliaSenzaSaltoPagina()
        Using amb As New Ambiente
            ' This is the _F window under the general list program. Grouping by family without a
            ' page break must keep the whole list on one page.
            Dim frm As Object = Apri(amb, "FRM__STW1_F", Ambiente.Par("PROVA", "BNMGLSAR", QUERY), "listino.dot")
            frm.opCodart.Checked = True
            frm.ckRaggruppa.Checked = True
            frm.opFamiglia.Checked = True
            frm.cmdProcedi.PerformClick()

            Dim aPag()() As String = Pagine(amb)
            Assert.Single(aPag)
            ' The lines are taken from the first Famiglia line on, dropping empty ones. Article
            ' lines are cut to their code, so the expected sequence alternates family headings and
            ' article codes.
            Dim aRighe As List(Of String) = aPag(0).SkipWhile(Function(r) Not r.StartsWith("Famiglia")).Where(Function(r) r <> "").ToList
            Assert.Equal({"Famiglia/Linea FIS Fissaggio", "DADO-M6", "VITE-M6", "Famiglia/Linea MAN Manutenzione", "CHIAVE-10", "MARTELLO"},
                         aRighe.Select(Function(r) If(r.StartsWith("Famiglia"), r, r.Split(" "c)(0))).ToArray)
            Assert.EndsWith(Prezzo(0.12D), aRighe(2))
            Assert.EndsWith(Prezzo(14.9D), aRighe(5))
        End Using
    End Sub

    <Fact>
    Public Sub ContoNotoEIgnoto()
        Using amb As New Ambiente
            ' The Validated handler is called directly after typing, as leaving the field would
            ' trigger it.
            Dim frm As Object = amb.Apri("FRM__STW1", Ambiente.Par("PROVA", "BNMGLSAR", QUERY))
            frm.edConto.Text = "2002"
            frm.edConto_Validated(Nothing, EventArgs.Empty)
            Assert.Equal("Utensili Sud S.p.A.", frm.lbDesconto.Text)
            frm.edConto.Text = "4711"
            frm.edConto_Validated(Nothing, EventArgs.Empty)
            ' An unknown account resets the field to 0, empties the description and logs the
            ' error.
            Assert.Equal("0", frm.edConto.Text)
            Assert.Equal("", frm.lbDesconto.Text)
            Assert.Contains("Cliente/Fornitore 4711 inesistente", amb.Log)
        End Using
    End Sub

    ''' <summary>
    ''' There are two ways to have nothing to write: a template that is missing, and a query that
    ''' finds no article. Each must log an error, must not log completion, and must leave no out
    ''' folder behind.
    ''' </summary>
    <Theory>
    <InlineData("manca.dot", QUERY, "Modello di Word ")>
    <InlineData("listino.dot", QUERY & " AND ar_codart = 'NESSUNO'", "Nessun articolo da elaborare")>
    Public Sub NienteDaScrivereNessunDocumento(ByVal strModello As String, ByVal strQuery As String, ByVal strErr As String)
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW1", Ambiente.Par("PROVA", "BNMGLSAR", strQuery), strModello)
            frm.cmdProcedi.PerformClick()
            Assert.Contains("Errore: " & strErr, amb.Log)
            Assert.DoesNotContain("Elaborazione completata", amb.Log)
            Assert.False(Directory.Exists(Path.Combine(amb.Dir, "out")))
        End Using
    End Sub
End Class
