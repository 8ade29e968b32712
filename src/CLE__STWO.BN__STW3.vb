''' <summary>
''' Entity of the "print to Word" child programs, this part: the order documents of program BN__STW3
''' (FRM__STW3, FRM__STW3_F). The caller's query selects the rows of the documents: orders
''' (testord joined to movord, td_/mo_ fields) or delivery documents (testmag joined to movmag,
''' tm_/mm_ fields).
''' </summary>
Partial Public Class CLE__STWO

    ''' <summary>From the caller (bPar1): with "M" one file per cli/forn (td_conto) instead of one per document.</summary>
    Public bckCliForn As Boolean
    ''' <summary>Quantities with two decimals in the documents (option SuWordEsponiQta2Dec of BSORGSOR).</summary>
    Public bSuWordEsponiQta2Dec As Boolean
    ''' <summary>The document of an order that names its referent goes to the referent's e-mail address alone (ckDaReferente).</summary>
    Public bDaReferente As Boolean
    ''' <summary>BNPABOLL: withholding tax base and professional fund base (dPar1, dPar2), merged as baserit and basecascom.</summary>
    Public dPabollBaseRit As Decimal
    Public dPabollBaseCascom As Decimal
    ''' <summary>BNORSCHO: grouped print (bPar2), the caller's data set (ctlPar1) and its size queries (strPar3, strPar4).</summary>
    Public bStampaWordRaggruppata As Boolean
    Public dsScho As DataSet
    Public strSQLRipartisciTaglieRagg As String = ""
    Public strSQLTaglieRagg As String = ""
    ''' <summary>BNCRGSOF: the path handed in strPar3.</summary>
    Public strQueryWordTestoffPath As String = ""
    ''' <summary>BNPASTSS: the caller's strPar5.</summary>
    Public strPar5 As String = ""

    ''' <summary>The key of a document, delivery documents named as orders (tm_numdoc is td_numord).</summary>
    Private Shared ReadOnly aChiaveOrd() As String = {"td_tipork", "td_anno", "td_serie", "td_numord", "td_conto"}
    Private Shared ReadOnly aChiaveMag() As String = {"tm_tipork", "tm_anno", "tm_serie", "tm_numdoc", "tm_conto"}

    ''' <summary>
    ''' The rows of the caller's query (narrowed by the OPZIONI filter of the calling program and by
    ''' the document type strTipork), by document: codditt, td_tipork, td_anno, td_serie, td_numord
    ''' and td_conto are always there (for delivery documents taken from their tm_ fields).
    ''' bPerDocumento adds the fields of the account and of the company that the documents show.
    ''' </summary>
    Public Function RitornaDatiDaElaborare_Bnorconf(ByVal bPerDocumento As Boolean) As DataTable
        Dim dttQuery As DataTable = Leggi(strQuery)
        For i As Integer = 0 To aChiaveOrd.Length - 1
            If Not dttQuery.Columns.Contains(aChiaveOrd(i)) Then
                dttQuery.Columns.Add(aChiaveOrd(i), If(dttQuery.Columns.Contains(aChiaveMag(i)), dttQuery.Columns(aChiaveMag(i)).DataType, GetType(String)))
                If dttQuery.Columns.Contains(aChiaveMag(i)) Then
                    For Each dtr As DataRow In dttQuery.Rows
                        dtr(aChiaveOrd(i)) = dtr(aChiaveMag(i))
                    Next
                End If
            End If
        Next
        If Not dttQuery.Columns.Contains("codditt") Then dttQuery.Columns.Add("codditt", GetType(String), CLN__STD.CStrSQL(strDittaCorrente))
        Dim dtv As DataView = dttQuery.DefaultView
        Dim strFiltro As String = strSelectEx
        If strTipork.Trim <> "" Then strFiltro = If(strFiltro = "", "", "(" & strFiltro & ") AND ") & "td_tipork = " & CLN__STD.CStrSQL(strTipork)
        dtv.RowFilter = strFiltro
        dtv.Sort = "td_tipork, td_anno, td_serie, td_numord" & If(dttQuery.Columns.Contains("mo_riga"), ", mo_riga", If(dttQuery.Columns.Contains("mm_riga"), ", mm_riga", ""))
        Dim dtt As DataTable = dtv.ToTable
        If bPerDocumento Then AggiungiDatiConto(dtt, "td_conto")
        Return dtt
    End Function

    ''' <summary>The first document of the selection (one row with its td_..., tm_... and cv_... fields): False when there is none.</summary>
    Public Function GetDatiOrd(ByRef dttWord As DataTable) As Boolean
        Dim dtt As DataTable = RitornaDatiDaElaborare_Bnorconf(False)
        dttWord = dtt.Clone
        If dtt.Rows.Count = 0 Then Return False
        dttWord.ImportRow(dtt.Rows(0))
        Return True
    End Function

    ''' <summary>The first delivery document of the selection (tm_numdoc, tm_serie, tm_conto, ...): False when there is none.</summary>
    Public Function GetDatiParc(ByRef dttWord As DataTable) As Boolean
        Return GetDatiOrd(dttWord) AndAlso dttWord.Columns.Contains("tm_numdoc")
    End Function

    ''' <summary>The document a row belongs to, as it is shown and used in file names: year, series, number.</summary>
    Private Shared Function NumeroDocumento(ByVal dtr As DataRow) As String
        Return String.Join("_", {CLN__STD.NTSCStr(dtr("td_anno")), CLN__STD.NTSCStr(dtr("td_serie")).Trim, CLN__STD.NTSCStr(dtr("td_numord"))}.Where(Function(s) s <> ""))
    End Function

    ''' <summary>
    ''' The windows' rules for the part of a file name that they take from the first document (one
    ''' file per document): year, number, series and account; year, number and series (option
    ''' NomeDocWordNumero).
    ''' </summary>
    Private Shared ReadOnly aNomeDocumento() As Func(Of DataRow, String) = {
        Function(r) CLN__STD.NTSCInt(r("td_anno")) & CLN__STD.NTSCInt(r("td_numord")) & CLN__STD.NTSCStr(r("td_serie")) & CLN__STD.NTSCStr(r("td_conto")),
        Function(r) CLN__STD.NTSCInt(r("td_anno")) & CLN__STD.NTSCInt(r("td_numord")) & If(CLN__STD.NTSCStr(r("td_serie")) = " ", "", CLN__STD.NTSCStr(r("td_serie")))}

    ''' <summary>The window's file name strNome, made from the first document dtrPrimo, with the data of the document of dtr in place of the first's.</summary>
    Private Shared Function NomeDocumento(ByVal strNome As String, ByVal dtrPrimo As DataRow, ByVal dtr As DataRow) As String
        For Each fNome In aNomeDocumento
            Dim strPrimo As String = fNome(dtrPrimo)
            If strNome.EndsWith(strPrimo) Then Return strNome.Substring(0, strNome.Length - strPrimo.Length) & fNome(dtr)
        Next
        Return strNome
    End Function

    ''' <summary>The e-mail address of the referent that the order of the row names (td_referente, a contact of its account); "" when none.</summary>
    Private Function EmailReferente(ByVal dtr As DataRow) As String
        Dim dtt As DataTable = Leggi("SELECT c.cc_email FROM testord t JOIN contatti c ON c.codditt = t.codditt AND c.cc_conto = t.td_conto AND c.cc_progr = t.td_referente " &
                                     "WHERE t.codditt = @p0 AND t.td_tipork = @p1 AND t.td_anno = @p2 AND t.td_serie = @p3 AND t.td_numord = @p4",
                                     strDittaCorrente, dtr("td_tipork"), dtr("td_anno"), dtr("td_serie"), dtr("td_numord"))
        Return If(dtt.Rows.Count = 0, "", CLN__STD.NTSCStr(dtt.Rows(0)(0)).Trim)
    End Function

    ''' <summary>
    ''' Writes the order (or delivery) documents of the selected rows, one section per row with the
    ''' document's total (totdoc) and the processing date (dataelab): "U" one file for all of them
    ''' (strFileout is the file; without extension it gets the template's), "M" one file per
    ''' document, or per cli/forn with bckCliForn (strFileout is the folder, the file names are
    ''' strNomeFile, with each document's own data, or the template's name, then "_" and the
    ''' document or account). Quantities
    ''' (..._quant) show two decimals with bSuWordEsponiQta2Dec, else their own (up to three).
    ''' False with the reason (also shown) when nothing can be written.
    ''' </summary>
    Public Function GeneraFileBnorconf(ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String, ByVal bModifWordAfter As Boolean,
                                       ByVal strDtelab As String, ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String,
                                       ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean, ByRef strMsg As String, ByVal bConsentiMod As Boolean,
                                       ByVal bConvPdf As Boolean) As Boolean
        Try
            If Not File.Exists(FileModello(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim dttRighe As DataTable = RitornaDatiDaElaborare_Bnorconf(True)
            If dttRighe.Rows.Count = 0 Then Return Errore(strMsg, "Nessun documento da elaborare")
            NuovaElaborazione()

            ' What the document shows: quantities as strings in their format, the total of each document, date and amounts of the caller.
            Dim dtt As DataTable = dttRighe.Clone
            For Each dtc As DataColumn In dtt.Columns
                If dtc.ColumnName.EndsWith("_quant") Then dtc.DataType = GetType(String)
            Next
            dtt.Columns.Add("totdoc", GetType(Decimal))
            dtt.Columns.Add("dataelab", GetType(String))
            If strPrgParent = "BNPABOLL" Then
                dtt.Columns.Add("baserit", GetType(Decimal))
                dtt.Columns.Add("basecascom", GetType(Decimal))
            End If
            Dim strColValore As String = If(dttRighe.Columns.Contains("mo_valore"), "mo_valore", If(dttRighe.Columns.Contains("mm_valore"), "mm_valore", ""))
            For Each grpDoc In dttRighe.Rows.Cast(Of DataRow).GroupBy(Function(r) CLN__STD.NTSCStr(r("td_tipork")) & "|" & NumeroDocumento(r))
                Dim dTotdoc As Decimal = If(strColValore = "", 0, grpDoc.Sum(Function(r) CLN__STD.NTSCDec(r(strColValore))))
                For Each dtrRiga As DataRow In grpDoc
                    ThrowRemoteEvent("PRINTWORD:" & NumeroDocumento(dtrRiga).Replace("_", "/"))
                    Dim dtr As DataRow = dtt.NewRow
                    For Each dtc As DataColumn In dttRighe.Columns
                        If dtc.ColumnName.EndsWith("_quant") AndAlso Not IsDBNull(dtrRiga(dtc)) Then
                            dtr(dtc.ColumnName) = CLN__STD.NTSCDec(dtrRiga(dtc)).ToString(If(bSuWordEsponiQta2Dec, "#,##0.00", "#,##0.###"))
                        Else
                            dtr(dtc.ColumnName) = dtrRiga(dtc)
                        End If
                    Next
                    dtr("totdoc") = dTotdoc
                    dtr("dataelab") = strDtelab
                    If strPrgParent = "BNPABOLL" Then
                        dtr("baserit") = dPabollBaseRit
                        dtr("basecascom") = dPabollBaseCascom
                    End If
                    dtt.Rows.Add(dtr)
                Next
            Next

            If Percorso(strFileout) = "" Then Return Errore(strMsg, "Indicare il file da creare o la cartella di destinazione")
            ScriviDocumenti(dtt.Rows.Cast(Of DataRow), strTipofile, strModello, strFileout, bModifWordAfter,
                            Function(r) If(bckCliForn, CLN__STD.NTSCStr(r("td_conto")), NumeroDocumento(r)), Function(r) CLN__STD.NTSCStr(r("td_conto")),
                            Nothing, Function(strNome, r) NomeDocumento(strNome, dtt.Rows(0), r), If(bDaReferente, New Func(Of DataRow, String)(AddressOf EmailReferente), Nothing))
            Return ConcludiElaborazione(bSend, strSendTipo, strOggetto, bRicConferm, bAncheAgenti, bConsentiMod, bConvPdf, "", strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function
End Class
